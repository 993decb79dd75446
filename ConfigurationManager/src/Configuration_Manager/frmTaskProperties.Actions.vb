' Event handlers for the actions pages of the task properties form. Each enable checkbox turns its
' navigator sub-page on or off and copies its state into a matching checkbox. The copy folder list
' and the source list are edited through InputBox prompts that refuse duplicate entries. Browse
' buttons fill text boxes from folder or file dialogs, and the Outlook buttons ask for
' confirmation before calling SelectOutlookFolders or SelectOutlookFolder. Each remove button is
' enabled by its list's selection handler and disabled again after a removal.
Imports MailDaemonManager

Namespace Configuration_Manager
Partial Public Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cmdTestRE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTestRE.Click
        ' Opens the regular expression test form modally.
        frmTestRE.ShowDialog()
    End Sub


    ''' <summary>
    ''' The same gate-and-mirror pattern is used for copy, forward, notify and move. The navigator
    ''' sub-page follows the checkbox, and chkExport always ends with the same state.
    ''' </summary>
    Private Sub chkEnableExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableExport.CheckedChanged
        navSubExport.Enabled = chkEnableExport.Checked
        chkExport.Checked = chkEnableExport.Checked
    End Sub

    Private Sub kbBrowseBackupDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kbBrowseBackupDir.Click
        With FolderBrowserDialog
            ' The dialog starts in the current output directory only when one has been typed.
            ' Otherwise it keeps its own default.
            If Not (txtExportOutputdir.Text = "") Then
                .SelectedPath = txtExportOutputdir.Text
            End If

            .Description = PathHelper.AddQueue(45904)

            ' The text box changes only on OK, so Cancel keeps the previous directory.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtExportOutputdir.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub chkExportExportContent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExportExportContent.CheckedChanged
        ' One checkbox enables or disables every content-export control together, so they never
        ' get out of step.
        lblFilename.Enabled = chkExportExportContent.Checked
        picExport2.Enabled = chkExportExportContent.Checked
        txtExportFilename.Enabled = chkExportExportContent.Checked
        cmbExportFormat.Enabled = chkExportExportContent.Checked
        lblExport.Enabled = chkExportExportContent.Checked
        chkExportNumberFiles.Enabled = chkExportExportContent.Checked
        chkExportCreateSubdir.Enabled = chkExportExportContent.Checked
    End Sub

    Private Sub chkExportSaveMetainfo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExportSaveMetainfo.CheckedChanged
        ' Same idea for the metainfo file controls.
        picExport3.Enabled = chkExportSaveMetainfo.Checked
        lblMetainfo.Enabled = chkExportSaveMetainfo.Checked
        txtExportMetainfoFile.Enabled = chkExportSaveMetainfo.Checked
        cmdExportBrowseMetafile.Enabled = chkExportSaveMetainfo.Checked
    End Sub

    Private Sub chkEnableCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableCopy.CheckedChanged
        navSubCopy.Enabled = chkEnableCopy.Checked
        chkCopy.Checked = chkEnableCopy.Checked
    End Sub

    Private Sub lbCopyFolderList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbCopyFolderList.DoubleClick
        Dim i As Int16
        ' SelectedItem is Nothing when nothing is selected, so the prompt is only built for a real
        ' selection.
        If lbCopyFolderList.SelectedIndex >= 0 Then
            Dim item As String = InputBox(PathHelper.AddQueue(45969), PathHelper.AddQueue(46038), lbCopyFolderList.SelectedItem.ToString)

            ' InputBox returns an empty string on Cancel, so Cancel and blank input both leave the
            ' entry untouched.
            If item = "" Then
                'just exit it he entered nothing
                Exit Sub
            End If
            ' Example: with items A and B and B selected, entering A stops at i = 0. Since 0 < 2,
            ' nothing is replaced. Entering C runs the loop to i = 2, and index 1 becomes C.
            For i = 0 To lbCopyFolderList.Items.Count - 1
                If lbCopyFolderList.Items(i).ToString = item Then
                    'the item already exists.
                    Exit For
                End If
            Next

            ' i reaches Items.Count only when no existing entry matched. Entering the unchanged
            ' text counts as a match, so it is a no-op.
            If Not i < lbCopyFolderList.Items.Count Then
                lbCopyFolderList.Items(lbCopyFolderList.SelectedIndex) = item
            End If
        End If
    End Sub

    Private Sub lbCopyFolderList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCopyFolderList.SelectedIndexChanged
        ' This only enables the button; it is disabled again after a removal.
        If lbCopyFolderList.SelectedIndex <> -1 Then
            cmdCopyRemove.Enabled = True
        End If
    End Sub

    Private Sub lbSource_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSource.DoubleClick
        Dim i As Int16
        If lbSource.SelectedIndex >= 0 Then
            Dim item As String = InputBox(PathHelper.AddQueue(45969), PathHelper.AddQueue(46038), lbSource.SelectedItem.ToString)

            If item = "" Then
                'just exit it he entered nothing
                Exit Sub
            End If
            ' Same duplicate scan as the copy folder list. The selected entry is only overwritten
            ' when the new text matches no existing entry.
            For i = 0 To lbSource.Items.Count - 1
                If lbSource.Items(i).ToString = item Then
                    'the item already exists.
                    Exit For
                End If
            Next

            If Not i < lbSource.Items.Count Then
                lbSource.Items(lbSource.SelectedIndex) = item
            End If
        End If

    End Sub

    Private Sub lbSource_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSource.SelectedIndexChanged
        If lbSource.SelectedIndex <> -1 Then
            cmdSourceRemove.Enabled = True
        End If
    End Sub

    Private Sub cmdCopyBrowseOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyBrowseOutlook.Click
        ' The user must confirm before the Outlook folder picker runs. SelectOutlookFolders
        ' receives the list box it should fill.
        Dim Answer As DialogResult = MessageBox.Show(PathHelper.AddQueue(46081), PathHelper.AddQueue(46221), MessageBoxButtons.YesNo)
        If Answer = Windows.Forms.DialogResult.Yes Then

            SelectOutlookFolders(lbCopyFolderList)
        End If
    End Sub

    Private Sub KryptonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyBrowseFolder.Click
        Dim i As Int16
        Dim val As String

        ' With no selection the prompt starts empty and uses a different title. Otherwise it is
        ' prefilled with the selected entry.
        If lbCopyFolderList.SelectedIndex = -1 Then
            val = InputBox(PathHelper.AddQueue(45969), PathHelper.AddQueue(46248), "")
        Else
            val = InputBox(PathHelper.AddQueue(45969), PathHelper.AddQueue(46038), lbCopyFolderList.SelectedItem.ToString)
        End If



        If val = "" Then
            Exit Sub
        End If

        ' i ends equal to Items.Count only when the whole list was scanned without a match.
        For i = 0 To lbCopyFolderList.Items.Count - 1
            If lbCopyFolderList.Items(i).ToString = val Then
                'the item already exists.
                Exit For
            End If
        Next
        ' A new value is appended. A value already present is selected instead, so the list never
        ' holds duplicates.
        If i = lbCopyFolderList.Items.Count Then
            lbCopyFolderList.Items.Add(val)
        Else
            lbCopyFolderList.SelectedItem = val
        End If
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyRemove.Click
        ' Removal needs a Yes. The button is then disabled because the removed item was the
        ' selection.
        Dim Answer As DialogResult = MessageBox.Show(PathHelper.AddQueue(46285), PathHelper.AddQueue(46390), MessageBoxButtons.YesNo)
        If Answer = Windows.Forms.DialogResult.Yes Then
            lbCopyFolderList.Items.Remove(lbCopyFolderList.SelectedItem)
            cmdCopyRemove.Enabled = False
        End If
    End Sub


    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears the whole copy folder list after a Yes and disables the remove button.
        Dim Answer As DialogResult = MessageBox.Show(PathHelper.AddQueue(46417), PathHelper.AddQueue(35862), MessageBoxButtons.YesNo)
        If Answer = Windows.Forms.DialogResult.Yes Then
            lbCopyFolderList.Items.Clear()
            cmdCopyRemove.Enabled = False
        End If
    End Sub


    Private Sub chkEnableForward_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableForward.CheckedChanged
        navSubForward.Enabled = chkEnableForward.Checked
        chkForward.Checked = chkEnableForward.Checked
    End Sub

    Private Sub chkEnableNotify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableNotify.CheckedChanged
        navSubNotify.Enabled = chkEnableNotify.Checked
        chkNotify.Checked = chkEnableNotify.Checked
    End Sub

    Private Sub KryptonButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        With OpenFileDialog
            ' Seeds the dialog with the current attachment path when one is set.
            If Not txtNotifyAttachment.Text = "" Then
                .FileName = txtNotifyAttachment.Text
            End If

            .Filter = PathHelper.AddQueue(46504)
            ' The attachment path is only replaced on OK.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtNotifyAttachment.Text = .FileName
            End If
        End With
    End Sub

    Private Sub chkEnableMove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableMove.CheckedChanged
        navSubMove.Enabled = chkEnableMove.Checked
        chkMove.Checked = chkEnableMove.Checked
    End Sub

    Private Sub KryptonButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        ' Same confirmation as the copy page. Here a single Outlook folder is returned and written
        ' into the move destination text box.
        Dim Answer As DialogResult = MessageBox.Show(PathHelper.AddQueue(46081), PathHelper.AddQueue(46221), MessageBoxButtons.YesNo)
        If Answer = Windows.Forms.DialogResult.Yes Then
            txtMoveDestinationFolder.Text = SelectOutlookFolder()
        End If
    End Sub
End Class
End Namespace
