' Handles mailbox and task editing on the main form: adding, renaming and removing mailboxes, and
' adding, removing and clearing the tasks that belong to them, while keeping the list, tab pages
' and buttons in step. State lives in shared globals: gMailboxes and gTasks (both indexed from 1),
' gActiveMailbox, gActiveMailboxIndex, gActiveTask and gChanged. Tasks are tied to a mailbox only
' by the mailbox name stored in each task's strMailbox, so renames and removals must update both
' collections together. Toolbar and menu click handlers forward to shared routines, and each
' completed edit sets gChanged. SetMailbox rebuilds the task list and then calls
' SetMailboxButtons, which calls SetTaskButtons, so button state and the active task are
' recomputed after the list changes.
Option Explicit On

Imports ComponentFactory.Krypton.Toolkit
Imports System.ServiceProcess
Imports Microsoft.Win32

Namespace Configuration_Manager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
#End Region
#Region "Mailbox Related Subs"
    ''' <summary>
    ''' Makes the mailbox at the 1-based Index active. It reloads the profile drop-down for that
    ''' mailbox's version, selects its stored profile, and fills the task list with only the tasks
    ''' whose strMailbox matches its name. An Index of 0 or below does nothing, not even a button
    ''' refresh. An Index above the count clears the active mailbox and task instead.
    ''' </summary>
    Private Sub SetMailbox(ByVal Index As Short)
        Dim I As Short
        Dim Item As ListViewItem
        Dim Strr As String

        On Error GoTo Error_Renamed

        If Index > 0 Then
            ' For example, Index 3 with only two mailboxes falls to the Else branch and leaves no
            ' active mailbox.
            If gMailboxes.Count > 0 And Index <= gMailboxes.Count Then
                gActiveMailbox = gMailboxes.Item(Index).Name
                gActiveMailboxIndex = Index


                cmbProfile.Items.Clear()
                ' gProfiles is replaced here, and ProfileExists below searches this fresh list, so
                ' the lookup has to come after this load.
                gProfiles = LoadOutlookProfiles(gMailboxes.Item(Index).strVersion)

                For Each Strr In gProfiles
                    cmbProfile.Items.Add(Strr)
                Next

                ' A missing profile only warns: the combo keeps whatever text it held, and the
                ' name stored on the mailbox is left unchanged.
                If (ProfileExists(gMailboxes.Item(Index).strOutlookProfile)) Then
                    cmbProfile.Text = gMailboxes.Item(Index).strOutlookProfile
                Else
                    MessageBox.Show("The profile: " & gMailboxes.Item(Index).strOutlookProfile & " could not be found in your Outlook profiles list.", "Profile not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

                lvTasklist.Items.Clear()
                ' Rows appear in gTasks order, so the list reflects the collection's ordering.
                For I = 1 To gTasks.Count
                    If gTasks.Item(I).strMailbox = gMailboxes.Item(Index).Name Then
                        Item = New ListViewItem
                        Item.Text = gTasks.Item(I).Name
                        Item.Checked = gTasks.Item(I).boolEnabled
                        lvTasklist.Items.Add(Item)
                    End If
                Next I
            Else
                gActiveMailbox = ""
                ' -1 marks that no task is selected; SetTaskButtons sets gActiveTask again once a
                ' row is selected.
                gActiveTask = -1
            End If

            ' Runs for both branches, so menus and buttons reflect the new active mailbox or the
            ' lack of one.
            SetMailboxButtons()
        End If

        Exit Sub

Error_Renamed:
        MessageBox.Show("Error setting mailbox: " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Linear search of the most recently loaded gProfiles for an exact match. It returns False
    ''' when the list is empty or an error is suppressed, since the function result defaults to
    ''' False.
    ''' </summary>
    Private Function ProfileExists(ByVal strProfile As String) As Boolean
        Dim I As Short
        On Error Resume Next
        For I = 1 To gProfiles.Count
            If gProfiles.Item(I) = strProfile Then
                ProfileExists = True
                Exit Function
            End If
        Next I
    End Function
    ''' <summary>
    ''' Remove and rename are enabled only while a mailbox is active. Clear also needs at least one
    ''' row in the task list, so an active mailbox with no tasks still leaves Clear disabled. The
    ''' task buttons are refreshed last.
    ''' </summary>
    Private Sub SetMailboxButtons()
        Dim boolEnable As Boolean

        On Error Resume Next

        boolEnable = False
        If gActiveMailbox <> "" Then boolEnable = True

        'mailbox buttons
        mnuOptionsMailboxRemove.Enabled = boolEnable
        mnuOptionsMailboxRename.Enabled = boolEnable
        tbMailboxRemove.Enabled = boolEnable

        'tasks
        If lvTasklist.Items.Count > 0 Then
            cmdTaskClear.Enabled = boolEnable
        Else
            cmdTaskClear.Enabled = False
        End If

        SetTaskButtons()
    End Sub
    ''' <summary>
    ''' Add depends on an active mailbox, while the edit, remove, rename and move buttons depend
    ''' only on a list selection. When a row is selected, gActiveTask is set to the gTasks index of
    ''' the task whose mailbox and name match the first selected row.
    ''' </summary>
    Private Sub SetTaskButtons()
        Dim I As Short
        Dim boolEnable As Boolean

        On Error Resume Next

        boolEnable = False
        If gActiveMailbox <> "" Then boolEnable = True

        mnuOptionsTaskAdd.Enabled = boolEnable
        tbTaskAdd.Enabled = boolEnable

        'tasks
        If lvTasklist.SelectedItems.Count > 0 Then
            boolEnable = True
        Else
            boolEnable = False
        End If

        mnuOptionsTaskRemove.Enabled = boolEnable
        mnuOptionsTaskRename.Enabled = boolEnable
        tbTaskRemove.Enabled = boolEnable
        cmdTaskEdit.Enabled = boolEnable
        cmdTaskRemove.Enabled = boolEnable
        cmdTaskUp.Enabled = boolEnable
        cmdTaskDown.Enabled = boolEnable
        cmdRenameTask.Enabled = boolEnable

        ' Both mailbox and name are matched because every mailbox's tasks share one collection.
        ' TaskAdd keeps names unique across all tasks, so the first hit is the task.
        If lvTasklist.SelectedItems.Count > 0 Then
            For I = 1 To gTasks.Count
                If gTasks.Item(I).strMailbox = gActiveMailbox Then
                    If gTasks.Item(I).Name = lvTasklist.SelectedItems.Item(0).Text Then
                        ' If no task matches, gActiveTask keeps its previous value.
                        gActiveTask = I
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' After a Yes confirmation, deletes every task of the active mailbox, then the selected tab
    ''' page, then the mailbox entry itself, and hides the panel when no mailboxes remain.
    ''' </summary>
    Private Sub MailboxRemove()
        Dim I As Integer
        Dim Name As String

        If MessageBox.Show("Are you sure you want to remove mailbox: " & gActiveMailbox & "?", "Continue?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        'remove tasks
        On Error Resume Next

        ' The name is captured up front so the mailbox entry can still be located by name after
        ' its tasks are gone.
        Name = gActiveMailbox
        ' Walking backwards keeps indices valid during removal. With tasks 1 to 4 where 2 and 3
        ' belong here, removing 3 and then 2 leaves 1 and 4 untouched, whereas a forward loop
        ' would skip the task that slides into a removed slot.
        For I = gTasks.Count To 1 Step -1

            If gTasks.Item(I).strMailbox = gActiveMailbox Then
                gTasks.Remove(I)
            End If
        Next I

        'remove page
        navMailboxesMain.Pages.Remove(navMailboxesMain.SelectedPage)

        'entry
        For I = (gMailboxes.Count) To 1 Step -1
            ' Only the first match found from the end is removed; add and rename keep mailbox
            ' names unique.
            If gMailboxes.Item(I).Name = Name Then
                gMailboxes.Remove(I)
                Exit For
            End If
        Next I

        If gMailboxes.Count = 0 Then
            'get rid of panel
            Me.panelMailboxes.Visible = False
            lvTasklist.Items.Clear()
        End If

        gChanged = True
    End Sub
    Private Sub tbMailboxRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMailboxRemove.Click
        MailboxRemove()
    End Sub
    ''' <summary>
    ''' Asks for a version and loads its profiles, then enforces the trial limit and prompts for a
    ''' unique, valid name. Finally it appends the mailbox, creates and selects its tab page, and
    ''' makes it active.
    ''' </summary>
    Private Sub MailboxAdd()
        Dim Strr As String
        Dim I As Integer
        Dim Entry As Mailbox
        Dim Page As ComponentFactory.Krypton.Navigator.KryptonPage
        Dim Version As String

        On Error GoTo Error_Renamed

        ' This default version string is kept when the dialog returns OK with neither named option
        ' checked.
        Version = "12.0"

        Using f As New frmOutlookVersion
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Select Case True takes the first Case whose expression is True, so only one
                ' option decides the version.
                Select Case True
                    Case f.opt2013.Checked
                        Version = "15.0"
                    Case f.opt2016.Checked
                        Version = "16.0"
                    Case Else
                        'do nothing
                End Select
            Else
                'user cancelled
                Exit Sub
            End If
        End Using

        ' Profiles are loaded before the name prompt, so a system with none is refused before
        ' anything is typed.
        gProfiles = LoadOutlookProfiles(Version)

        'populate profile drop-down
        cmbProfile.Items.Clear()
        ' The drop-down is refilled even if the add is abandoned later, so it can end up showing
        ' this version's profiles instead of the current mailbox's.
        For I = 1 To gProfiles.Count
            cmbProfile.Items.Add(gProfiles.Item(I).ToString)
        Next

        If gProfiles.Count = 0 Then
            MessageBox.Show("No Outlook profiles could be found. Please use the Control Panel to create at least one Outlook mail profile before adding a mailbox.", "No Profiles Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf gInfo.isTrial Then
            ' Trial builds allow at most one mailbox; with one already present, the add stops
            ' here.
            If gMailboxes.Count >= 1 Then
                MessageBox.Show("You cannot add more than one mailbox when using the trial version of this software. To add additional mailboxes you must purchase a full version license.", "Trial Version Limitation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        ' The suggested name is the count plus one, e.g. "Mailbox 3" when two exist. It is only
        ' checked against existing names after entry.
        Strr = InputBox("Enter the name of the mailbox below.", "Enter Name", "Mailbox " & (gMailboxes.Count + 1))

        ' An empty string covers both a blank entry and Cancel, because InputBox returns an empty
        ' string on cancel.
        If Strr = "" Then Exit Sub

        If Not (IsValidName(Strr)) Then
            MessageBox.Show(Strr & " contains illegal characters that cannot be used.  For a List of illegal characters  please press help.", "Illegal Characters Used", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'check to see if the name already exists
        For I = 1 To gMailboxes.Count
            ' Names must be unique because tasks refer to their mailbox by name.
            If gMailboxes.Item(I).Name = Strr Then
                MessageBox.Show("The mailbox name " & Strr & " already exists. You must enter a unique name.", "Existing Mailbox Detected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next I

        'display page
        navMain.SelectedPage = navMailboxes

        'entry
        Entry = New Mailbox
        Page = New ComponentFactory.Krypton.Navigator.KryptonPage

        Entry.strName = Strr
        Entry.strVersion = Version
        If gProfiles.Count > 0 Then
            ' The earlier check guarantees at least one profile here, and the first loaded profile
            ' becomes the default.
            Entry.strOutlookProfile = gProfiles.Item(1) 'first one
        End If
        gMailboxes.Add(Entry)

        'page
        Page.Text = Strr
        ' The tab icon is taken from a fixed slot in the form's image list.
        Page.ImageSmall = ilMain.Images(9)
        navMailboxesMain.Pages.Add(Page)
        navMailboxesMain.SelectedPage = Page

        Me.panelMailboxes.Visible = True
        ' The new mailbox is last in the collection, so its index equals the new count.
        gActiveMailboxIndex = gMailboxes.Count
        gActiveMailbox = Strr

        gChanged = True

        Exit Sub

Error_Renamed:
        MessageBox.Show("Error occurred while adding new mailbox: " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Rejects a name containing any character in strIllegal and shows its own message naming the
    ''' first offending character; letters, digits and spaces pass. For example, "Sales.Team" fails
    ''' at "." while "Sales Team" passes. An empty name returns True.
    ''' </summary>
    Private Function IsValidName(ByVal strName As String) As Boolean
        Dim I As Integer
        Dim strTemp As String
        Dim strIllegal As String

        strIllegal = "~`!@#$%^&*()-_=+[]{}|\;'"",./?<>"
        On Error Resume Next

        For I = 1 To Len(strName)
            ' Any character found anywhere in strIllegal ends the check on the first occurrence,
            ' scanning left to right.
            If InStr(1, strIllegal, LCase(Mid(strName, I, 1)), CompareMethod.Text) > 0 Then
                strTemp = Mid(strName, I, 1)
                MsgBox("""" & strName & """ contains the illegal character: " & strTemp & "." & vbCrLf & vbCrLf & "Please retype using only the following characters:" & vbCrLf & vbCrLf & strIllegal, MsgBoxStyle.Exclamation, "Invalid Mailbox Name")
                Return False
            End If
        Next I

        Return True
    End Function
    Private Sub tbMailboxAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMailboxAdd.Click
        MailboxAdd()
    End Sub
    Private Sub mnuOptionsMailboxAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptionsMailboxAdd.Click
        MailboxAdd()
    End Sub
    Private Sub mnuOptionsMailboxRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptionsMailboxRemove.Click
        MailboxRemove()
    End Sub
    ''' <summary>
    ''' Prompts for a new unique, valid name and points every task of the active mailbox to it. It
    ''' then replaces the mailbox entry with a new one carrying the same profile and version.
    ''' </summary>
    Private Sub MailboxRename()
        Dim Item As Short
        Dim Strr As String
        Dim Entry As Mailbox
        Dim strName As String

        On Error GoTo Error_Renamed

        Entry = New Mailbox
        'show current name
        strName = gActiveMailbox
        ' The prompt is pre-filled with the current name. Submitting it unchanged hits the
        ' duplicate check below and stops.
        Strr = InputBox("Enter the new name for mailbox: ", "Rename Mailbox", strName)

        If Strr = "" Then Exit Sub

        If Not (IsValidName(Strr)) Then
            MessageBox.Show(Strr & " contains illegal characters that cannot be used.  For a List of illegal characters  please press help.", "Illegal Characters Used", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'check to see if the name already exists
        For Item = 1 To gMailboxes.Count
            If gMailboxes.Item(Item).Name = Strr Then
                MessageBox.Show("The mailbox name " & Strr & " already exists. You must enter a unique name.", "Existing Mailbox Detected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next Item

        'display page
        navMain.SelectedPage = navMailboxes

        'find and set any tasks using current name to use new name
        For Item = 1 To gTasks.Count
            ' Tasks link to mailboxes by name, so they are re-pointed to the new name before the
            ' entry is replaced.
            If gTasks.Item(Item).strMailbox = strName Then
                gTasks.Item(Item).strMailbox = Strr
            End If
        Next Item

        'entry
        For Item = 1 To gMailboxes.Count
            If gMailboxes.Item(Item).Name = strName Then
                Entry.strName = Strr
                Entry.strOutlookProfile = gMailboxes.Item(Item).strOutlookProfile
                Entry.strVersion = gMailboxes.Item(Item).strVersion
                ' The old entry is removed and the new one appended, so the renamed mailbox moves
                ' to the end of the collection.
                gMailboxes.Remove(Item)
                gMailboxes.Add(Entry)
                Exit For
            End If
        Next Item

        navMailboxesMain.SelectedPage.Text = Strr
        gActiveMailbox = Strr
        gChanged = True

        Exit Sub

Error_Renamed:
        MessageBox.Show("Error renaming mailbox: " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    Private Sub mnuOptionsMailboxRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptionsMailboxRename.Click
        MailboxRename()
    End Sub
#End Region
#Region "Task Related Subs"
    ''' <summary>
    ''' Adds a task under the active mailbox. It enforces the trial limit, prompts for a name unique
    ''' across all mailboxes, and appends the task and a checked list row. It then opens the
    ''' properties dialog.
    ''' </summary>
    Private Sub TaskAdd()
        Dim Item As Integer
        Dim Strr As String
        Dim Entry As Task
        Dim li As ListViewItem

        On Error GoTo Error_Renamed

        Entry = New Task
        li = New ListViewItem

        'check number of allowable tasks
        If gInfo.isTrial Then
            ' The trial limit counts tasks across every mailbox, not just the active one.
            If gTasks.Count >= 1 Then
                MessageBox.Show("You cannot add more than one task when using the trial version of this software. To add additional tasks you must purchase a full version license.", "Trial Version Limitation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        ' The default joins the mailbox name directly to "Task". Because + binds tighter than &, a
        ' mailbox named Sales with two tasks defined gives "SalesTask 3".
        Strr = InputBox("Enter the name of the new task below to add.", "Task Name", gActiveMailbox & "Task " & gTasks.Count + 1)
        If Strr = "" Then Exit Sub

        If Not (IsValidName(Strr)) Then
            MessageBox.Show(Strr & " contains illegal characters that cannot be used.  For a List of illegal characters  please press help.", "Illegal Characters Used", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'Check to see if the name already exists
        For Item = 1 To gTasks.Count
            ' Uniqueness is checked over all tasks, not only this mailbox's.
            If gTasks.Item(Item).Name = Strr Then
                MessageBox.Show("The task name " & Strr & " already exists. You must enter a unique name.", "Existing Mailbox Detected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next Item

        'display page
        navMain.SelectedPage = navMailboxes

        'Entry
        Entry.strName = Strr
        Entry.strMailbox = gActiveMailbox
        gTasks.Add(Entry)
        ' The new task is last, so gActiveTask points to it before the properties dialog opens.
        gActiveTask = gTasks.Count

        'Populate list
        li.Text = Strr
        li.Checked = True
        lvTasklist.Items.Add(li)

        gChanged = True

        'open properties window
        frmTaskProperties.Dispose()
        frmTaskProperties.ShowDialog()

        Exit Sub

Error_Renamed:
        MessageBox.Show("Error adding new task: " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    Private Sub tbTaskAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTaskAdd.Click
        TaskAdd()
    End Sub
    Private Sub mnuOptionsTaskAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptionsTaskAdd.Click
        TaskAdd()
    End Sub
    ''' <summary>
    ''' After confirmation, removes the selected task from gTasks and from the list, matching on the
    ''' active mailbox and the selected row's text.
    ''' </summary>
    Private Sub TaskRemove()
        Dim Item As Short

        On Error Resume Next

        If MessageBox.Show("Are you sure you want to remove task: " & lvTasklist.SelectedItems(0).Text & "?", "Continue?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            For Item = 1 To gTasks.Count
                If gTasks.Item(Item).strMailbox = gActiveMailbox Then
                    If gTasks.Item(Item).Name = lvTasklist.SelectedItems(0).Text Then
                        gTasks.Remove(Item)
                        lvTasklist.Items.Remove(lvTasklist.SelectedItems(0))
                        gChanged = True
                        ' Stopping right after the removal means the loop never steps over indices
                        ' that shifted down.
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub tbTaskRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTaskRemove.Click
        TaskRemove()
    End Sub
    Private Sub mnuOptionsTaskRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptionsTaskRemove.Click
        TaskRemove()
    End Sub
    ''' <summary>
    ''' After confirmation, removes every task of the active mailbox and clears the list. The button
    ''' refresh that follows disables Clear, since the list is now empty.
    ''' </summary>
    Private Sub TaskClear()
        Dim Item As Short

        On Error Resume Next

        If MessageBox.Show("Are you sure you want to remove ALL tasks for the selected mailbox?", "Clear Tasks?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            ' Counts down for the same reason as in MailboxRemove: a removal never shifts an index
            ' the loop has yet to visit.
            For Item = gTasks.Count To 1 Step -1
                If gTasks.Item(Item).strMailbox = gActiveMailbox Then
                    gTasks.Remove(Item)
                End If
            Next Item

            lvTasklist.Items.Clear()
            SetMailboxButtons()
            gChanged = True
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Closes the form through its normal close path, so any closing handlers still run.
    ''' </summary>
    Private Sub mnuFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
