Imports Configuration_Manager_TRIAL
Imports Task = Configuration_Manager.Task

''' <summary>
''' The task dialog, its regular-expression test and placeholder menus,
''' driven through their own handlers; modal steps are answered from a timer on the UI thread.
''' </summary>
<TestFixture>
Public Class TaskDialogTests
    ''' <summary>
    ''' Empties the global task list, adds the one task and makes it active at index 1, with mailbox
    ''' "MB" so the title reads "MB::T". The Load handler is called by reflection instead of showing
    ''' the form, so nothing appears on screen until a test shows it.
    ''' </summary>
    Private Function Open(ByVal t As Task) As frmTaskProperties
        gTasks.Clear()
        gTasks.Add(t)
        gActiveTask = 1
        gActiveMailbox = "MB"
        Dim d As New frmTaskProperties
        Ui.Invoke(d, "frmTaskProperties_Load", d, EventArgs.Empty)
        Return d
    End Function

    Private Function Saved() As Task
        ' Each value shows on a different tab. strInboxFolder is a list with each entry ended by
        ' "]:[", giving two entries. strValidRunDays "1000100" sets positions 0 and 4. The hours
        ' mask has 8 zeros and then 16 ones, so hour 7 is off and hour 8 on. intExportType 3 is
        ' stored one above the format combo's index.
        Return New Task With {.strName = "T", .strInboxOption = "FOLDER", .strInboxFolder = "\\p\Inbox]:[\\p\Inbox\A]:[",
            .intMarkAsRead = False, .intMove2Error = 1, .strErrorFolder = "\\p\Err", .strFilterSubject = "^Order",
            .intFiltersCS = False, .strValidRunDays = "1000100", .strValidRunHours = StrDup(8, "0") & StrDup(16, "1"),
            .intDoExport = True, .intExportType = 3, .strExportFilename = "<yyyy>", .intDoCopy = True,
            .strCopyFolders = "\\p\C]:[", .intDoNotify = True, .strNotifySubject = "S", .intDoMove = True, .strOutputFolder = "\\p\M"}
    End Function

    <Test>
    Public Sub LoadShowsTheTaskAndOkWritesEveryTab()
        Dim t As Task = Saved()
        Dim d As frmTaskProperties = Open(t)
        ' Again, as when the dialog was closed by its title-bar button and opened anew.
        Ui.Invoke(d, "frmTaskProperties_Load", d, EventArgs.Empty)
        ' The group title joins the active mailbox and the task name with "::".
        Assert.AreEqual("MB::T", d.gbTaskname.Text)
        Assert.IsTrue(d.optSourceFolders.Checked And d.chkMove2Error.Checked And Not d.chkSourceMarkRead.Checked)
        ' The "]:[" separators split the stored string into entries; the empty text after the last
        ' separator adds no entry.
        Assert.AreEqual({"\\p\Inbox", "\\p\Inbox\A"}, d.lbSource.Items.Cast(Of String).ToArray)
        Assert.AreEqual({"\\p\C"}, d.lbCopyFolderList.Items.Cast(Of String).ToArray)
        ' With positions counted from Monday, "1000100" sets Monday and Friday, so Friday is
        ' checked and Tuesday is not.
        Assert.IsTrue(d.chkFriday.Checked And Not d.chkTuesday.Checked And d.chkVR08.Checked And Not d.chkVR07.Checked)
        ' Stored export type 3 shows as combo index 2. On OK, index 4 is written back as type 5.
        Assert.AreEqual(2, d.cmbExportFormat.SelectedIndex)
        ' Forward is the only group left disabled, because Saved sets no intDoForward.
        Assert.IsTrue(d.gbExport.Enabled And d.gbCopy.Enabled And Not d.gbForward.Enabled And d.gbNotify.Enabled And d.gbMove.Enabled)

        ' These edits touch the source, filter, schedule, export, copy, forward, notify and move
        ' tabs, so cmdOk_Click must write back every tab.
        d.optSourceDefaultInbox.Checked = True
        d.lbSource.Items.Add("\\p\New")
        d.txtFilterSenderName.Text = "Bob"
        d.chkSunday.Checked = True
        d.chkVR00.Checked = True
        d.cmbExportFormat.SelectedIndex = 4
        d.lbCopyFolderList.Items.Clear()
        d.chkEnableForward.Checked = True
        d.txtForwardRecipients.Text = "a@b.c"
        d.txtNotifyMessageText.Text = "Hi" & vbCrLf & "Bye"
        d.chkMove.Checked = False
        ' Cleared first, so the assertion after OK shows that cmdOk_Click set it.
        Ui.MainForm.gChanged = False
        Ui.Invoke(d, "cmdOk_Click", d, EventArgs.Empty)
        Assert.IsTrue(d.IsDisposed And Ui.MainForm.gChanged)
        ' Checking Sunday sets the last day character ("1000100" becomes "1000101"), and chkVR00
        ' sets the first hour character. The new folder is appended with its "]:[" terminator.
        ' Clearing the copy list stores "". The notify text's line break is stored as "]|[".
        Assert.AreEqual({"DEFAULT", "\\p\Inbox]:[\\p\Inbox\A]:[\\p\New]:[", "Bob", "1000101", "1" & StrDup(7, "0") & StrDup(16, "1"), "", "a@b.c", "Hi]|[Bye", "S", "\\p\M"},
                        {t.strInboxOption, t.strInboxFolder, t.strFilterSenderName, t.strValidRunDays, t.strValidRunHours, t.strCopyFolders, t.strForwardRecipients, t.strNotifyMessageText, t.strNotifySubject, t.strOutputFolder})
        ' intMove2Error keeps its saved 1. Combo index 4 plus one gives export type 5.
        Assert.AreEqual({5, 1}, {t.intExportType, t.intMove2Error})
        Assert.IsTrue(t.intDoCopy And t.intDoForward And Not t.intDoMove)
        ' Reopening turns the stored "]|[" back into a line break, so the text box holds two lines
        ' again.
        Assert.AreEqual({"Hi", "Bye"}, Open(t).txtNotifyMessageText.Lines, "the message reopens with its line break")
    End Sub

    <Test>
    Public Sub CancelDiscardsTheEditsAndGivesTheWindowBack()
        ' A visible second form: ShowDialog disables it while the dialog is modal, and the test
        ' checks it is enabled again afterwards.
        Dim owner As New Form
        owner.Show()
        Dim t As Task = Saved()
        Dim d As frmTaskProperties = Open(t)
        Ui.MainForm.gChanged = False
        ' The timer ticks inside ShowDialog's modal loop on this thread. The Visible check skips
        ' ticks before the dialog shows and after it has closed. Using disposes the timer once
        ' ShowDialog returns.
        Using Every(Sub()
                        If Not d.Visible Then Return
                        d.txtFilterSubject.Text = "new"
                        d.lbSource.Items.Clear()
                        Ui.Invoke(d, "cmdCancel_Click", d, EventArgs.Empty)
                    End Sub)
            d.ShowDialog()
        End Using
        Assert.IsTrue(d.IsDisposed And owner.Enabled, "the dialog is gone and the window behind it usable again")
        ' The edits reached only the controls; cancel wrote nothing back, so the task keeps its
        ' saved values.
        Assert.AreEqual({"^Order", "\\p\Inbox]:[\\p\Inbox\A]:["}, {t.strFilterSubject, t.strInboxFolder})
        Assert.IsFalse(Ui.MainForm.gChanged)
        owner.Dispose()
    End Sub

    <Test>
    Public Sub BrowsingOutlookListsTheStoreFoldersAndAddsTheChecked()
        ' A temporary directory laid out as profile "p" with folders Inbox\A and Archive, which
        ' OUTLOOK_STORE points the browse code at.
        Dim store As String = Ui.TempDir()
        For Each f As String In {"p/Inbox/A", "p/Archive"}
            Directory.CreateDirectory(Path.Combine(store, f))
        Next
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", store)
        gMailboxes.Clear()
        ' Mailbox index 1 carries profile "p", so browsing lists that profile's store.
        gMailboxes.Add(New Mailbox With {.strName = "MB", .strOutlookProfile = "p"})
        gActiveMailboxIndex = 1
        Dim d As frmTaskProperties = Open(Saved())
        Dim stores, folders As String()
        ' Answers both folder pickers. It records the listed names, checks the first and last
        ' items and presses OK. The store list has only "\\p", so its first and last item are the
        ' same one.
        Using Every(Sub()
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                            Dim lv As ListView = If(TryCast(f, frmSelectOutlookFolders)?.lvFolders, TryCast(f, frmOutlookFolders)?.lvFolders)
                            If lv Is Nothing OrElse Not f.Visible Then Continue For
                            Dim texts As String() = lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                            If TypeOf f Is frmSelectOutlookFolders Then stores = texts Else folders = texts
                            lv.Items(0).Checked = True
                            lv.Items(lv.Items.Count - 1).Checked = True
                            Ui.Invoke(f, "cmdOk_Click", f, EventArgs.Empty)
                        Next
                    End Sub)
            ' xdotool, on a separate thread, sends Return to the "Query Outlook" window. The test
            ' also requires that window to have appeared.
            CollectionAssert.Contains(Ui.AnswerDialogs(Sub() Ui.Invoke(d, "cmdSourceBrowseOutlook_Click", d, EventArgs.Empty), "Query Outlook", "key --window {0} Return"), "Query Outlook")
        End Using
        Assert.AreEqual({"\\p"}, stores)
        ' The folders are listed as Archive, Inbox, Inbox\A, so checking the first and last item
        ' picks Archive and Inbox\A.
        Assert.AreEqual({"\\p\Archive", "\\p\Inbox", "\\p\Inbox\A"}, folders)
        ' Inbox\A is already in the source list, so only Archive is appended.
        Assert.AreEqual({"\\p\Inbox", "\\p\Inbox\A", "\\p\Archive"}, d.lbSource.Items.Cast(Of String).ToArray, "a listed folder is not added twice")
        d.Dispose()
        ' Cleared so later tests do not browse this directory.
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", Nothing)
    End Sub

    <Test>
    Public Sub RegexTestOpensFromTheTaskDialogAndMatchesAndReplaces()
        ' The handler runs on a dialog that was never loaded. The regular-expression window it
        ' opens is closed with alt+c by the watcher thread.
        Dim seen As List(Of String) = Ui.AnswerDialogs(Sub() Ui.Invoke(New frmTaskProperties, "cmdTestRE_Click", Nothing, EventArgs.Empty), "Test Regular", "key --window {0} alt+c")
        CollectionAssert.Contains(seen, "Test Regular-Expressions")
        ' A separate, never-shown instance whose handlers are driven directly.
        Dim r As New frmTestRE
        r.txtTestString.Text = "Order 4711 from Bob"
        r.txtRE.Text = "^Order ([0-9]+)"
        ' $1 is the first group. "Order 4711" becomes "No. 4711:" and " from Bob" is kept, giving
        ' "No. 4711: from Bob".
        r.txtReplaceString.Text = "No. $1:"
        Ui.Invoke(r, "cmdTest_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual("True", r.txtResult.Text)
        Ui.Invoke(r, "cmdReplace_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual("No. 4711: from Bob", r.txtResult.Text)
        ' The pattern is anchored at the start, and the text starts with "Order", so the test
        ' gives False.
        r.txtRE.Text = "^Bob"
        Ui.Invoke(r, "cmdTest_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual("False", r.txtResult.Text)
        ' A pattern that does not parse shows the parser's message on both buttons.
        r.txtRE.Text = "(Order"
        For Each click As String In {"cmdTest_Click", "cmdReplace_Click"}
            ' Cleared so each button's own output is checked.
            r.txtResult.Text = ""
            Ui.Invoke(r, click, Nothing, EventArgs.Empty)
            StringAssert.Contains("(Order", r.txtResult.Text)
        Next
    End Sub

    <Test>
    Public Sub PlaceholderMenuNeedsUser32AndLeavesTheFieldAsItWas()
        Dim d As frmTaskProperties = Open(Saved())
        ' Every user32 call fails here (no such library) and On Error Resume Next goes on: no menu, no keys.
        Ui.Invoke(d, "PictureBox1_MouseDown", d, New MouseEventArgs(MouseButtons.Left, 1, 2, 3, 0))
        ' The error-folder field still holds the saved "\\p\Err".
        Assert.AreEqual("\\p\Err", d.txtErrorFolder.Text)
        d.Dispose()
    End Sub
End Class
