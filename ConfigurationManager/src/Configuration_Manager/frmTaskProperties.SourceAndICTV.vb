' Event handlers for a task-properties dialog that keep its controls consistent with one another.
' Each action (export, copy, forward, notify, move, ICTV) has a summary checkbox and an enable
' checkbox on its own navigator page; toggling the summary box copies its state to the page box
' and brings that page to the front. Option buttons and checkboxes switch related panels and
' fields on or off so that only the inputs for the chosen mode can be edited. The source folder
' list is edited through an input box, a mailbox browser, and clear and remove buttons, and the
' input box never adds the same text twice. Small icons beside text fields focus their field and
' open one shared popup menu, and a pair of menu items checks or clears all hour checkboxes at
' once.
Namespace Configuration_Manager
Partial Public Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to them; chkICTV is the summary
    ''' box and chkEnableICTV the page box, and the two are kept in step.
    ''' </summary>
    Friend WithEvents navICTV As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableICTV As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navSubICTV As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents chkICTV As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private Sub chkExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExport.CheckedChanged
        ' The summary box is copied onto the Export page's enable box, and the page is shown
        ' whether the box was checked or cleared, so the user lands on the page whose state just
        ' changed.
        chkEnableExport.Checked = chkExport.Checked
        navMain.SelectedPage = navExport
    End Sub

    Private Sub chkCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCopy.CheckedChanged
        ' Same mirroring and page switch as the export handler, for the Copy page.
        chkEnableCopy.Checked = chkCopy.Checked
        navMain.SelectedPage = navCopy
    End Sub

    Private Sub chkForward_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkForward.CheckedChanged
        ' Same mirroring and page switch, for the Forward page.
        chkEnableForward.Checked = chkForward.Checked
        navMain.SelectedPage = navForward
    End Sub

    Private Sub chkNotify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNotify.CheckedChanged
        ' Same mirroring and page switch, for the Notify page.
        chkEnableNotify.Checked = chkNotify.Checked
        navMain.SelectedPage = navNotify
    End Sub
    
    Private Sub chkMove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMove.CheckedChanged
        ' Same mirroring and page switch, for the Move page.
        chkEnableMove.Checked = chkMove.Checked
        navMain.SelectedPage = navMove
    End Sub

    Private Sub optSourceDefaultInbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSourceDefaultInbox.CheckedChanged
        ' Choosing the default inbox greys out the source panel; entries already in lbSource are
        ' left as they are and reappear if folders are chosen again.
        panelSource.Enabled = False
    End Sub

    Private Sub optSourceFolders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSourceFolders.CheckedChanged
        ' Choosing explicit folders makes the source panel editable again.
        panelSource.Enabled = True
    End Sub

    Private Sub cmdSourceBrowseOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSourceBrowseOutlook.Click
        ' The mailbox browse only starts after the user confirms with Yes; on No nothing changes.
        ' The source list box itself is handed to SelectOutlookFolders.
        If MessageBox.Show("Mail Daemon will now try to open your Outlook client to browse for folders in your mailbox. Note: this process may take some time to complete.Do you wish to proceed?", "Outlook Client present", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            SelectOutlookFolders(lbSource)
        End If
    End Sub

    Private Sub cmdSourceBrowseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSourceBrowseFolder.Click
        Dim sTMPFolder As String
        Dim lngIP As Short
        ' With an entry selected, the prompt is prefilled with that entry, so the user can edit an
        ' existing path instead of typing it from scratch.
        If lbSource.SelectedIndex = -1 Then
            sTMPFolder = InputBox("Please specify (case sensitive) the folder you want to add to the list. To nest folders, use slashes between folder levels (/).", "Specify folder", "")
        Else
            sTMPFolder = InputBox("Please specify (case sensitive) the folder you want to add to the list. To nest folders, use slashes between folder levels (/).", "Specify folder", lbSource.SelectedItem.ToString)
        End If
        ' InputBox gives an empty string both for Cancel and for a blank entry, and both leave the
        ' list unchanged.
        If sTMPFolder = "" Then Exit Sub
        ' The loop stops early on a match, leaving lngIP at that index; with no match it runs out
        ' and lngIP ends at Count. Example: items "Inbox","Archive" and input "Archive" give lngIP
        ' 1, not 2, so the existing entry is selected; input "Sent" gives lngIP 2, equal to Count,
        ' so it is added. An empty list skips the loop and leaves lngIP at 0, which equals Count,
        ' so the entry is added.
        For lngIP = 0 To lbSource.Items.Count - 1
            'stop cycling if it exists
            If lbSource.Items(lngIP).ToString = sTMPFolder Then Exit For
        Next

        'Add folder if it not already exists
        If lngIP = lbSource.Items.Count Then
            lbSource.Items.Add(sTMPFolder)
        Else
            ' A duplicate is not added again; the existing entry is selected instead.
            lbSource.SelectedItem = sTMPFolder
        End If
    End Sub

    Private Sub cmdSourceClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSourceClear.Click
        If MessageBox.Show("All sources will be removed from the list. Proceed?", "Proceed?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' After confirmation, every entry is removed. Remove is disabled because no item can
            ' be selected in an empty list.
            lbSource.Items.Clear()
            cmdSourceRemove.Enabled = False
        End If
    End Sub

    Private Sub cmdSourceRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSourceRemove.Click
        If MessageBox.Show("The selected source will be removed from the list. Proceed?", "Proceed?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' Only the selected entry is removed. Remove is then disabled because the removal
            ' leaves nothing selected.
            lbSource.Items.Remove(lbSource.SelectedItem)
            cmdSourceRemove.Enabled = False
        End If
    End Sub

    Private Sub chkMove2Error_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMove2Error.CheckedChanged
        ' The error-folder text box, its browse button, both icons, the category label and the
        ' category text box are enabled or disabled together from this one checkbox.
        txtErrorFolder.Enabled = chkMove2Error.Checked
        cmdBrowseErrorFolder.Enabled = chkMove2Error.Checked
        PictureBox1.Enabled = chkMove2Error.Checked
        lblCategory.Enabled = chkMove2Error.Checked
        txtSourceCategory.Enabled = chkMove2Error.Checked
        PictureBox2.Enabled = chkMove2Error.Checked

    End Sub

    Private Sub cmdBrowseErrorFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseErrorFolder.Click
        If MessageBox.Show("Mail Daemon will now try to open your Outlook client to browse for folders in your mailbox. Note: this process may take some time to complete.Do you wish to proceed?", "Outlook Client present", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' After confirmation, whatever SelectOutlookFolder returns replaces the error folder
            ' text.
            txtErrorFolder.Text = SelectOutlookFolder()
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim bolTmp As Boolean
        ' Focus goes to the related text box first, so it is the focused control while the shared
        ' popup is open.
        bolTmp = txtErrorFolder.Focus
        ' e.Location is relative to the picture box, so passing the picture box as the anchor
        ' opens the menu at the cursor.
        cmPopup.ContextMenuStrip.Show(PictureBox1, e.Location)
    End Sub

    Private Sub PictureBox2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        ' Same focus-then-popup pattern, for the source category field.
        txtSourceCategory.Focus()
        cmPopup.ContextMenuStrip.Show(PictureBox2, e.Location)
    End Sub

    Private Sub PictureBox3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the export output directory field.
        bolTMP = txtExportOutputdir.Focus
        cmPopup.ContextMenuStrip.Show(PictureBox3, e.Location)
    End Sub

    Private Sub picExport2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExport2.MouseDown
        Dim bolTmp As Boolean
        ' Same pattern, for the export file name field.
        bolTmp = txtExportFilename.Focus
        cmPopup.ContextMenuStrip.Show(picExport2, e.Location)
    End Sub

    Private Sub picExport3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExport3.MouseDown
        ' Same pattern, for the export metainfo file field.
        txtExportMetainfoFile.Focus()
        cmPopup.ContextMenuStrip.Show(picExport3, e.Location)
    End Sub

    Private Sub PictureBox4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the copy category field.
        bolTMP = txtCopyCategory.Focus
        cmPopup.ContextMenuStrip.Show(PictureBox4, e.Location)
    End Sub

    Private Sub PictureBox5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the forward recipients field.
        bolTMP = txtForwardRecipients.Focus
        cmPopup.ContextMenuStrip.Show(PictureBox5, e.Location)
    End Sub

    Private Sub PictureBox6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseDown
        ' Same pattern, for the notify recipients field.
        txtNotifyRecipients.Focus()
        cmPopup.ContextMenuStrip.Show(PictureBox6, e.Location)
    End Sub

    Private Sub PictureBox7_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        ' Same pattern, for the notify subject field.
        txtNotifySubject.Focus()
        cmPopup.ContextMenuStrip.Show(PictureBox7, e.Location)
    End Sub

    Private Sub PictureBox8_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the notify message text field.
        bolTMP = txtNotifyMessageText.Focus
        cmPopup.ContextMenuStrip.Show(PictureBox8, e.Location)
    End Sub

    Private Sub PictureBox9_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the move destination folder field.
        bolTMP = txtMoveDestinationFolder.Focus
        cmPopup.ContextMenuStrip.Show(PictureBox9, e.Location)
    End Sub

    Private Sub PictureBox10_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox10.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the move category field.
        bolTMP = txtMoveCategory.Focus
        cmPopup.ContextMenuStrip.Show(PictureBox10, e.Location)
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        ' Checks all 24 run-hour boxes through SetValidRunHours.
        SetValidRunHours(True)
    End Sub

    ''' <summary>
    ''' Sets the same Checked value on each of the 24 boxes chkVR00 to chkVR23; both the select and
    ''' unselect menu items use it, so it is the single place to change if the set of boxes changes.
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

    Private Sub UnselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnselectAllToolStripMenuItem.Click
        ' Clears all 24 run-hour boxes through the same helper.
        SetValidRunHours(False)
    End Sub

    Private Sub chkEnableICTV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableICTV.CheckedChanged
        ' The sub-navigator is usable only while ICTV is enabled. The state is copied back to the
        ' summary box, whose own handler copies it here again; this settles because the second
        ' assignment writes the value the box already holds.
        navSubICTV.Enabled = chkEnableICTV.Checked
        chkICTV.Checked = chkEnableICTV.Checked
    End Sub

    Private Sub cmdBrowseICTVoutputdir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseICTVoutputdir.Click
        With FolderBrowserDialog
            ' The current path is used as the dialog's start only when there is one; an empty box
            ' leaves the dialog's previous SelectedPath in place.
            If txtICTVoutputdir.Text <> "" Then .SelectedPath = txtICTVoutputdir.Text
            .Description = "Select the output directory"

            ' On Cancel the text box keeps its old value.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtICTVoutputdir.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub cmdExportBrowseMetafile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportBrowseMetafile.Click
        With SaveFileDialog
            .Title = "Select output file"
            ' OverwritePrompt makes the dialog ask before an existing file is accepted as the
            ' output.
            .OverwritePrompt = True
            ' The shared dialog keeps FileName between uses, so with an empty text box the last
            ' chosen name is offered again.
            If txtExportMetainfoFile.Text <> "" Then .FileName = txtExportMetainfoFile.Text
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtExportMetainfoFile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub picICTVdesc_re_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVdesc_re.MouseDown
        Dim bolTmp As Boolean
        bolTmp = txtICTVdesc_re.Focus
        ' sender is used as the anchor here; it is always picICTVdesc_re, since this handler
        ' handles only that control.
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picICTVfileformats_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVfileformats.MouseDown
        txtICTVfileformats.Focus()
        ' Same focus-then-popup pattern, for the ICTV file formats field.
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picICTVoutputdir_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVoutputdir.MouseDown
        Dim bolTmp As Boolean
        bolTmp = txtICTVoutputdir.Focus
        ' Same pattern, for the ICTV output directory field.
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picICTVrubriek_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVrubriek.MouseDown
        Dim bolTmp As Boolean
        bolTmp = txtICTVrubriek.Focus
        ' Same pattern, for txtICTVrubriek.
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub chkICTV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkICTV.CheckedChanged
        ' Mirror of chkEnableICTV_CheckedChanged. The page is also brought forward, as the other
        ' summary boxes do.
        chkEnableICTV.Checked = chkICTV.Checked
        navMain.SelectedPage = navICTV
    End Sub

    Private Sub picICTVsite_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVsite.MouseDown
        Dim bolTmp As Boolean
        bolTmp = txtICTVsite.Focus
        ' Same focus-then-popup pattern, for the ICTV site field.
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub chkICTVnotify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkICTVnotify.CheckedChanged
        ' The subject and message text boxes and their two icons follow this checkbox together; it
        ' is a separate group from the ...Succes controls.
        picICTVnotifySubject.Enabled = chkICTVnotify.Checked
        txtICTVnotifymessageSubject.Enabled = chkICTVnotify.Checked
        picICTVnotify.Enabled = chkICTVnotify.Checked
        txtICTVnotifymessage.Enabled = chkICTVnotify.Checked
    End Sub

    Private Sub picICTVnotify_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVnotify.MouseDown
        ' Same focus-then-popup pattern, for the ICTV notify message field.
        txtICTVnotifymessage.Focus()
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub chkUseReceivedTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseReceivedTime.CheckedChanged
        ' The received-time value can only be edited while the option that uses it is checked.
        txtReceivedValue.Enabled = chkUseReceivedTime.Checked
    End Sub

    Private Sub chkICTVnotifySucces_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkICTVnotifySucces.CheckedChanged
        ' The same four-control enabling as chkICTVnotify, applied to the success subject and
        ' message group.
        picICTVnotifySuccesSubject.Enabled = chkICTVnotifySucces.Checked
        txtICTVnotifymessageSuccesSubject.Enabled = chkICTVnotifySucces.Checked
        picICTVnotifySucces.Enabled = chkICTVnotifySucces.Checked
        txtICTVnotifymessageSucces.Enabled = chkICTVnotifySucces.Checked
    End Sub

    Private Sub picICTVnotifySucces_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVnotifySucces.MouseDown
        Dim bolTmp As Boolean
        ' Same focus-then-popup pattern, for the success message field.
        bolTmp = txtICTVnotifymessageSucces.Focus
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub optICTVuseOutlook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optICTVuseOutlook.CheckedChanged
        ' Sending through the mail client needs no SMTP settings, so the ICTV SMTP panel is greyed
        ' out. Values typed there are kept.
        panelSMTP.Enabled = False
    End Sub

    Private Sub optICTVuseSMTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optICTVuseSMTP.CheckedChanged
        ' Choosing SMTP makes the ICTV SMTP settings editable.
        panelSMTP.Enabled = True
    End Sub

    Private Sub picICTVsenderName_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVsenderName.MouseDown
        Dim bolTMP As Boolean
        ' Same focus-then-popup pattern, for the ICTV sender name field.
        bolTMP = txtICTVsenderName.Focus
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picICTVsenderAddress_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVsenderAddress.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the ICTV sender address field.
        bolTMP = txtICTVsenderAddress.Focus
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picICTVnotifySuccesSubject_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVnotifySuccesSubject.MouseDown
        Dim bolTmp As Boolean
        ' Same pattern, for the success subject field.
        bolTmp = txtICTVnotifymessageSuccesSubject.Focus
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picICTVnotifySubject_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picICTVnotifySubject.MouseDown
        Dim bolTmp As Boolean
        ' Same pattern, for the notify subject field.
        bolTmp = txtICTVnotifymessageSubject.Focus
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picForwardSenderName_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picForwardSenderName.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the forward sender name field.
        bolTMP = txtForwardSenderName.Focus
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picForwardSenderAddress_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picForwardSenderAddress.MouseDown
        Dim bolTMP As Boolean
        ' Same pattern, for the forward sender address field.
        bolTMP = txtForwardSenderAddress.Focus
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub optForwardOutlook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optForwardOutlook.CheckedChanged
        ' Same SMTP-panel switching as the ICTV options, for forwarding.
        panelForwardSMTP.Enabled = False
    End Sub

    Private Sub optForwardSMTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optForwardSMTP.CheckedChanged
        ' Choosing SMTP makes the forward SMTP settings editable.
        panelForwardSMTP.Enabled = True
    End Sub

    Private Sub optUseOutlookNotify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseOutlookNotify.CheckedChanged
        ' Same SMTP-panel switching, for notifications.
        panelNotifySMTP.Enabled = False
    End Sub

    Private Sub optUseSMTPNotify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseSMTPNotify.CheckedChanged
        ' Choosing SMTP makes the notify SMTP settings editable.
        panelNotifySMTP.Enabled = True
    End Sub

    Private Sub picSenderNameNotify_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSenderNameNotify.MouseDown
        Dim bolTMP As Boolean
        bolTMP = txtSenderNameNotify.Focus
        ' Same focus-then-popup pattern, for the notify sender name field.
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub picSenderAddressNotify_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSenderAddressNotify.MouseDown
        Dim bolTMP As Boolean
        bolTMP = txtSenderAddressNotify.Focus
        ' Same pattern, for the notify sender address field.
        cmPopup.ContextMenuStrip.Show(sender, e.Location)
    End Sub

    Private Sub chkExportExportAttachments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExportExportAttachments.CheckedChanged
        ' The attachment settings panel is editable only while attachment export is checked.
        panelAttachments.Enabled = chkExportExportAttachments.Checked
    End Sub

End Class
End Namespace
