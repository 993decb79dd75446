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
        gMailboxes.Clear()
        gTasks.Clear()
        f.gProfiles = New Collection From {"Profile1", "Profile2"}
        f.cmbProfile.Items.Clear()
        f.cmbProfile.Items.AddRange({"Profile1", "Profile2"})
        Ui.Invoke(f, "LoadMailboxes")
        f.gChanged = False
    End Sub

    Private Function Names(ByVal c As IEnumerable) As String()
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
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "MailboxAdd"))
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "MailboxAdd"))
        Assert.AreEqual({"Mailbox1", "Mailbox2"}, Names(gMailboxes))
        Assert.AreEqual("Profile1", gMailboxes(2).strOutlookProfile)
        Assert.IsTrue(f.gChanged)

        SelectMailboxTab(0)
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "MailboxRename"), "Rename Mailbox", "mousemove --window {0} 20 20 key S a l e s Return")
        Assert.AreEqual({"Sales", "Mailbox2"}, Names(gMailboxes), "the renamed mailbox keeps its place")
        Assert.AreEqual("Sales", f.tabMailboxes.TabPages(0).Text)
        SelectMailboxTab(1)
        SelectMailboxTab(0)
        f.cmbProfile.SelectedIndex = 1
        Assert.AreEqual("Profile2", gMailboxes(1).strOutlookProfile, "the profile goes to the mailbox of the selected tab")

        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "MailboxRemove"))
        Assert.AreEqual({"Mailbox2"}, Names(gMailboxes))
        Assert.AreEqual("Mailbox2", f.tabMailboxes.TabPages(0).Text)
    End Sub

    <Test>
    Public Sub TasksAddRenameMoveEnableRemoveClear()
        gMailboxes.Add(New Mailbox With {.strName = "Box", .strOutlookProfile = "Profile1"})
        gTasks.Add(New Task With {.strName = "T1", .strMailbox = "Box", .intEnabled = True})
        gTasks.Add(New Task With {.strName = "T2", .strMailbox = "Box", .intEnabled = True})
        Ui.Invoke(f, "LoadMailboxes")

        ' The suggested name is taken; the task dialog that opens then shows the new task (its run
        ' days, hidden behind AddQueue, fail to load with an error box), and is cancelled.
        Dim seen As List(Of String) = Ui.AnswerDialogs(Sub() Ui.Invoke(f, "TaskAdd"), "Add Task", "key --window {0} Return", "ERROR", "key --window {0} Return", "::", "getwindowname {0}", "^&Cancel$", "mousemove --window {0} 9 9 click 1")
        Assert.AreEqual({"T1", "T2", "Box_Task3"}, Names(gTasks))
        Assert.AreEqual(3, gActiveTask)
        CollectionAssert.Contains(seen, "Box::Box_Task3")

        f.gChanged = False
        SelectTask(0)
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "TaskRename"), "Rename Task", "mousemove --window {0} 20 20 key N e w Return")
        Assert.AreEqual({"New", "T2", "Box_Task3"}, Names(f.lvTasklist.Items))
        Assert.IsTrue(f.gChanged, "a rename is a change to save")

        SelectTask(0)
        Ui.Invoke(f, "cmdTaskDown_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual({"T2", "New", "Box_Task3"}, Names(gTasks))
        SelectTask(2)
        Ui.Invoke(f, "cmdTaskUp_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual({"T2", "Box_Task3", "New"}, Names(f.lvTasklist.Items))

        f.gChanged = False
        f.lvTasklist.Items(0).Checked = False
        Ui.Invoke(f, "lvTasklist_ItemChecked", Nothing, New ItemCheckedEventArgs(f.lvTasklist.Items(0)))
        Assert.IsFalse(gTasks(1).intEnabled)
        Assert.IsTrue(f.gChanged, "disabling a task is a change to save")

        SelectTask(0)
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "TaskRemove"))
        Assert.AreEqual({"Box_Task3", "New"}, Names(gTasks))
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "TaskClear"))
        Assert.AreEqual(0, gTasks.Count + f.lvTasklist.Items.Count)
    End Sub
End Class
