' Event handlers on the task properties form keep dependent controls in step with the user's
' choices. Summary checkboxes are mirrored into each action's own enable checkbox, and the
' matching tab is brought forward. Option buttons and checkboxes enable or disable whole groups of
' fields. Browse buttons fill text boxes from the form's shared dialog components. Two folder-path
' list boxes, source and copy, are edited through input boxes with an exact-match duplicate check,
' and each one's Remove button is enabled on selection and disabled after a remove or clear.
Option Strict Off
Option Explicit On

Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Drawing.SystemColors

Namespace Configuration_Manager_TRIAL
Partial Public Class frmTaskProperties
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on both checking and unchecking, so the tab switch happens either way. The hard-coded
    ''' index ties export to tab 3, and the following handlers use 4 to 7, so reordering tabs means
    ''' changing these numbers.
    ''' </summary>
    Private Sub chkExport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExport.CheckedChanged
        chkEnableExport.Checked = chkExport.Checked
        tabMain.SelectTab(3)
    End Sub

    Private Sub chkCopy_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCopy.CheckedChanged
        chkEnableCopy.Checked = chkCopy.Checked
        tabMain.SelectTab(4)
    End Sub

    Private Sub chkForward_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkForward.CheckedChanged
        chkEnableForward.Checked = chkForward.Checked
        tabMain.SelectTab(5)
    End Sub

    Private Sub chkNotify_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNotify.CheckedChanged
        chkEnableNotify.Checked = chkNotify.Checked
        tabMain.SelectTab(6)
    End Sub

    Private Sub chkMove_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMove.CheckedChanged
        chkEnableMove.Checked = chkMove.Checked
        tabMain.SelectTab(7)
    End Sub

    ''' <summary>
    ''' Does not test Checked, so it runs whenever this button's state changes, including when it
    ''' becomes unchecked.
    ''' </summary>
    Private Sub optSourceDefaultInbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSourceDefaultInbox.CheckedChanged
        'this call basically disables the folder selection area when using the default inbox
        lbSource.Enabled = False
        cmdSourceBrowseOutlook.Enabled = False
        cmdSourceBrowseFolder.Enabled = False
        cmdSourceRemove.Enabled = False
        cmdSourceClear.Enabled = False
    End Sub

    Private Sub optSourceFolders_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSourceFolders.CheckedChanged
        lbSource.Enabled = True
        cmdSourceBrowseOutlook.Enabled = True
        cmdSourceBrowseFolder.Enabled = True
        ' Remove is re-enabled only when an item is already selected; otherwise it keeps the
        ' disabled state set by the default-inbox handler.
        If lbSource.SelectedIndex >= 0 Then cmdSourceRemove.Enabled = True
        cmdSourceClear.Enabled = True
    End Sub

    ''' <summary>
    ''' All seven content-export fields follow the checkbox, so unticking it greys out filename,
    ''' format, numbering and subdirectory options together.
    ''' </summary>
    Private Sub chkExportExportContent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExportExportContent.CheckedChanged
        lblFilename.Enabled = chkExportExportContent.Checked
        picExport2.Enabled = chkExportExportContent.Checked
        txtExportFilename.Enabled = chkExportExportContent.Checked
        cmbExportFormat.Enabled = chkExportExportContent.Checked
        lblExport.Enabled = chkExportExportContent.Checked
        chkExportNumberFiles.Enabled = chkExportExportContent.Checked
        chkExportCreateSubdir.Enabled = chkExportExportContent.Checked
    End Sub

    ''' <summary>
    ''' Same pattern for the metainfo file fields, including its browse button.
    ''' </summary>
    Private Sub chkExportSaveMetainfo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExportSaveMetainfo.CheckedChanged
        picExport3.Enabled = chkExportSaveMetainfo.Checked
        lblMetainfo.Enabled = chkExportSaveMetainfo.Checked
        txtExportMetainfoFile.Enabled = chkExportSaveMetainfo.Checked
        cmdExportBrowseMetafile.Enabled = chkExportSaveMetainfo.Checked
    End Sub

    Private Sub cmdExportBrowseDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExportBrowseDir.Click
        With FolderBrowserDialog
            ' An empty text box leaves SelectedPath as it was, and because the dialog component is
            ' reused, that can be the folder picked on an earlier call.
            If Not txtExportOutputdir.Text = "" Then .SelectedPath = txtExportOutputdir.Text
            .Description = "Select directory to export to..."
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtExportOutputdir.Text = .SelectedPath
            End If
        End With

    End Sub

    Private Sub cmdExportBrowseMetafile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExportBrowseMetafile.Click
        With SaveFileDialog
            ' Prefills the dialog only when a path already exists; the filter puts text files
            ' first as the default choice.
            If Not txtExportMetainfoFile.Text = "" Then .FileName = txtExportMetainfoFile.Text
            .Filter = "Textfiles (*.txt)|*.txt|All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtExportMetainfoFile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub cmdNotifyBrowseAtt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNotifyBrowseAtt.Click
        With OpenFileDialog
            ' Same reuse rule as above: an empty text box keeps whatever FileName the shared
            ' dialog last held.
            If Not txtNotifyAttachment.Text = "" Then .FileName = txtNotifyAttachment.Text
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtNotifyAttachment.Text = .FileName
            End If
        End With

    End Sub

    Private Sub cmdSourceBrowseFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSourceBrowseFolder.Click
        Dim lbIndex As Short
        Dim dlgResult As String
        ' With a selection, the box is prefilled and titled Change. The result still goes through
        ' the add path below, so the selected entry itself is not replaced.
        If lbSource.SelectedIndex = -1 Then
            dlgResult = InputBox("Specify Full Outlook Folder Path :", "Add Outlook Folder")
        Else
            dlgResult = InputBox("Specify Full Outlook Folder Path :", "Change Outlook Folder", lbSource.SelectedItem.ToString)
        End If

        ' InputBox returns an empty string both on Cancel and on a blank entry, so either one
        ' leaves the list untouched.
        If dlgResult = "" Then Exit Sub

        ' The comparison is exact and case-sensitive, and the loop stops at the first match. With
        ' no match, the For loop finishes with lbIndex equal to Items.Count.
        For lbIndex = 0 To lbSource.Items.Count - 1

            If lbSource.Items.Item(lbIndex).ToString = dlgResult Then Exit For
        Next lbIndex

        ' Example: with items "A" and "B", typing "C" ends the loop at 2, which equals Count, so
        ' "C" is added. Typing "B" stops at 1, so the existing "B" is selected instead.
        If lbIndex = lbSource.Items.Count Then
            'new entry
            lbSource.Items.Add(dlgResult)
        Else
            'already in there
            lbSource.SelectedItem = dlgResult

        End If
    End Sub

    Private Sub cmdSourceClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSourceClear.Click
        ' Clearing removes any selection, so Remove is disabled to match.
        If MessageBox.Show("Are you sure you want to clear all folders?", "Clear All Folders", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            lbSource.Items.Clear()
            cmdSourceRemove.Enabled = False
        End If
    End Sub

    Private Sub lbSource_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSource.DoubleClick
        If lbSource.SelectedIndex >= 0 Then
            Dim lbIndex As Short

            Dim dlgResult As String
            ' Double-click edits the selected entry in place, unlike the browse button, which
            ' adds.
            dlgResult = InputBox("Specify Full Outlook Folder Path :", "Change Outlook Folder", lbSource.SelectedItem.ToString)
            If dlgResult = "" Then Exit Sub

            For lbIndex = 0 To lbSource.Items.Count - 1

                If lbSource.Items.Item(lbIndex).ToString = dlgResult Then Exit For
            Next lbIndex

            ' The selected item is replaced only when the new text matches no entry. Example:
            ' editing "A" to "B" while "B" exists, or leaving "A" unchanged, matches an entry and
            ' changes nothing.
            If lbIndex = lbSource.Items.Count Then
                'new entry
                lbSource.Items.Item(lbSource.SelectedIndex) = dlgResult
            Else
                'already in there

            End If
        End If

    End Sub

    Private Sub lbSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSource.SelectedIndexChanged
        ' This only ever enables Remove; disabling is left to the remove and clear handlers.
        If lbSource.SelectedIndex <> -1 Then cmdSourceRemove.Enabled = True
    End Sub

    Private Sub cmdSourceRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSourceRemove.Click
        If MessageBox.Show("Are you sure you want to remove the selected folder?", "Remove Folder", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' Removes by value, so the first entry equal to the selected text goes. Remove is then
            ' disabled because nothing remains selected.
            lbSource.Items.Remove(lbSource.SelectedItem)
            cmdSourceRemove.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the source-folder browse logic for the copy destination list: it adds a new path, or
    ''' selects it if it is already listed.
    ''' </summary>
    Private Sub cmdCopyBrowseFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopyBrowseFolder.Click
        Dim lbIndex As Short
        Dim dlgResult As String
        If lbCopyFolderList.SelectedIndex = -1 Then
            dlgResult = InputBox("Specify Full Outlook Folder Path :", "Add Outlook Folder")
        Else
            dlgResult = InputBox("Specify Full Outlook Folder Path :", "Change Outlook Folder", lbCopyFolderList.SelectedItem.ToString)
        End If

        If dlgResult = "" Then Exit Sub

        For lbIndex = 0 To lbCopyFolderList.Items.Count - 1

            If lbCopyFolderList.Items.Item(lbIndex).ToString = dlgResult Then Exit For
        Next lbIndex

        If lbIndex = lbCopyFolderList.Items.Count Then
            'new entry
            lbCopyFolderList.Items.Add(dlgResult)
        Else
            'already in there
            lbCopyFolderList.SelectedItem = dlgResult

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the source list's in-place edit: the selected entry is replaced only when the new
    ''' path is not already listed.
    ''' </summary>
    Private Sub lbCopyFolderList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbCopyFolderList.DoubleClick
        If lbCopyFolderList.SelectedIndex >= 0 Then
            Dim lbIndex As Short

            Dim dlgResult As String
            dlgResult = InputBox("Specify Full Outlook Folder Path :", "Change Outlook Folder", lbCopyFolderList.SelectedItem.ToString)
            If dlgResult = "" Then Exit Sub

            For lbIndex = 0 To lbCopyFolderList.Items.Count - 1

                If lbCopyFolderList.Items.Item(lbIndex).ToString = dlgResult Then Exit For
            Next lbIndex

            If lbIndex = lbCopyFolderList.Items.Count Then
                'new entry
                lbCopyFolderList.Items.Item(lbCopyFolderList.SelectedIndex) = dlgResult
            Else
                'already in there

            End If
        End If

    End Sub

    ''' <summary>
    ''' As with the source list, selection only enables Remove and never disables it.
    ''' </summary>
    Private Sub lbCopyFolderList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbCopyFolderList.SelectedIndexChanged
        If lbCopyFolderList.SelectedIndex <> -1 Then cmdCopyRemove.Enabled = True

    End Sub

    ''' <summary>
    ''' Confirms first, removes the selected entry, then disables Remove because the selection is
    ''' gone.
    ''' </summary>
    Private Sub cmdCopyRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopyRemove.Click
        If MessageBox.Show("Are you sure you want to remove the selected folder?", "Remove Folder", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            lbCopyFolderList.Items.Remove(lbCopyFolderList.SelectedItem)
            cmdCopyRemove.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' After clearing, Remove is disabled since no item can be selected.
    ''' </summary>
    Private Sub cmdCopyClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopyClear.Click
        If MessageBox.Show("Are you sure you want to clear all folders?", "Clear All Folders", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            lbCopyFolderList.Items.Clear()
            cmdCopyRemove.Enabled = False
        End If

    End Sub

    Private Sub cmdMoveBrowseFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMoveBrowseFolder.Click
        ' The user confirms before SelectOutlookFolder runs, because querying the folders starts
        ' Outlook. Its return value then overwrites the destination text box.
        If MessageBox.Show("Outlook will now be started to query the available folders! Continue?", "Query Outlook", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            txtMoveDestinationFolder.Text = SelectOutlookFolder()
        End If

    End Sub

End Class
End Namespace
