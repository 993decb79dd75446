' Handles two jobs on the task properties form: opening a shared popup menu next to small picture
' buttons, and letting the user pick Outlook folders. Each picture handler first focuses its
' related text box, then converts the click point to form coordinates and passes it with the form
' handle to PopupMenus.DisplayPopupMenu. Folder browsing starts Outlook, logs on with the active
' mailbox's profile, and lists top-level folders in frmSelectOutlookFolders. For the checked ones
' it lists every subfolder in frmOutlookFolders and returns the user's choice. Both dialogs are
' default instances, disposed after use so the next browse starts with empty lists.
Imports Microsoft.Office.Interop
Namespace Configuration_Manager_TRIAL
Partial Public Class frmTaskProperties
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Focus moves to the related text box before the menu opens, so that box is the active control
    ''' while the menu is shown. e.X is relative to the picture box, so the picture's own offset and
    ''' the offset of each enclosing container are added. For example, with e.X 5, Left 300,
    ''' gbTaskname 10, tabMain 8, tabExport 4 and gbExport 6, the menu's x is 333.
    ''' </summary>
    Private Sub picExport1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picExport1.MouseDown
        txtExportOutputdir.Focus()
        Dim x As Integer = e.X + picExport1.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbExport.Location.X
        Dim y As Integer = e.Y + picExport1.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbExport.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub
    Private Sub picExport2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picExport2.MouseDown
        txtExportFilename.Focus()
        Dim x As Integer = e.X + picExport2.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbExport.Location.X
        Dim y As Integer = e.Y + picExport2.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbExport.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub
    Private Sub picExport3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picExport3.MouseDown
        txtExportMetainfoFile.Focus()
        Dim x As Integer = e.X + picExport3.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbExport.Location.X
        Dim y As Integer = e.Y + picExport3.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbExport.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub

    ''' <summary>
    ''' Same calculation as the export buttons, but gbForward is the innermost group box.
    ''' </summary>
    Private Sub picForward1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picForward1.MouseDown
        txtForwardRecipients.Focus()
        Dim x As Integer = e.X + picForward1.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbForward.Location.X
        Dim y As Integer = e.Y + picForward1.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbForward.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub

    ''' <summary>
    ''' Same calculation, with gbNotify as the innermost group box.
    ''' </summary>
    Private Sub picNotify1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picNotify1.MouseDown
        txtNotifyRecipients.Focus()
        Dim x As Integer = e.X + picNotify1.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbNotify.Location.X
        Dim y As Integer = e.Y + picNotify1.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbNotify.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub
    Private Sub picNotify2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picNotify2.MouseDown
        txtNotifySubject.Focus()
        Dim x As Integer = e.X + picNotify2.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbNotify.Location.X
        Dim y As Integer = e.Y + picNotify2.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbNotify.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub
    Private Sub picNotify3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picNotify3.MouseDown
        txtNotifyMessageText.Focus()
        Dim x As Integer = e.X + picNotify3.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbNotify.Location.X
        Dim y As Integer = e.Y + picNotify3.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbNotify.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub

    ''' <summary>
    ''' Same calculation, with gbMove as the innermost group box.
    ''' </summary>
    Private Sub picMove1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picMove1.MouseDown
        txtMoveDestinationFolder.Focus()
        Dim x As Integer = e.X + picMove1.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbMove.Location.X
        Dim y As Integer = e.Y + picMove1.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbMove.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub

    ''' <summary>
    ''' Adds the paths of the subfolders the user checks to lbListbox, skipping paths already
    ''' present. Any failure, including Outlook not starting, jumps to errorhandler and shows a
    ''' message instead of raising.
    ''' </summary>
    Private Sub SelectOutlookFolders(ByRef lbListbox As ListBox)
        On Error GoTo errorhandler

        ' Erzeugt eine Listbox mit den einzelnen Items
        Dim i As ListViewItem
        Dim objFolder As Outlook.MAPIFolder
        Dim objNameSpace As Outlook.NameSpace
        ' Creating the Outlook Application object starts Outlook through COM, which is why callers
        ' ask the user first.
        Dim outApp As Microsoft.Office.Interop.Outlook.Application = New Microsoft.Office.Interop.Outlook.Application
        objNameSpace = outApp.GetNamespace("MAPI")
        ' Logs on with the Outlook profile of the mailbox selected by gActiveMailboxIndex; the
        ' password argument is left out.
        objNameSpace.Logon(gMailboxes(gActiveMailboxIndex).strOutlookProfile, , 1)
        'Add contents of Mailbox
        With frmSelectOutlookFolders.lvFolders
            'Loop through every folder in Outlook
            For Each objFolder In objNameSpace.Folders
                ' Only the FolderPath text is stored, so later steps must look up the folder
                ' object again by comparing paths.
                i = New ListViewItem
                i.Text = objFolder.FolderPath
                .Items.Add(i)
            Next
        End With

        'Rem Variant to view subfolders
        frmSelectOutlookFolders.ShowDialog()
        ' If nothing is checked, the subfolder dialog is never opened and lbListbox stays
        ' unchanged.
        If frmSelectOutlookFolders.lvFolders.CheckedItems.Count > 0 Then
            For Each i In frmSelectOutlookFolders.lvFolders.Items
                If i.Checked Then
                    ' Maps the checked path back to its folder object; Exit For stops at the first
                    ' folder with that path.
                    For Each objFolder In objNameSpace.Folders
                        If objFolder.FolderPath = i.Text Then
                            ' Only folders below the checked top-level folder are listed, not the
                            ' top-level folder itself.
                            ListFolders(objFolder.Folders)
                            Exit For
                        End If
                    Next
                End If
            Next

            frmOutlookFolders.ShowDialog()

            ' Reads checked items after the dialog closes. The form is disposed afterwards, so its
            ' items must be read before that.
            For Each i In frmOutlookFolders.lvFolders.Items
                If i.Checked Then
                    ' itemExists keeps repeated browses from adding the same path twice.
                    If Not itemExists(i.Text, lbListbox) Then lbListbox.Items.Add(i.Text)
                End If
            Next

            frmOutlookFolders.Dispose()
        End If

        frmSelectOutlookFolders.Dispose()

        ' Logs off and ends Outlook only on the success path; after an error the session is left
        ' as it is.
        objNameSpace.Logoff()

        outApp.Quit()

        outApp = Nothing
        objNameSpace = Nothing
        Exit Sub

errorhandler:
        MessageBox.Show("ERROR in SelectOutlookFolders: " & Err.Description & vbNewLine & vbNewLine & "Is Microsoft Outlook installed?", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Single-choice version of SelectOutlookFolders. It returns one folder path, or Nothing when
    ''' no top-level folder is checked, when not exactly one subfolder is selected, or when an error
    ''' occurs.
    ''' </summary>
    Private Function SelectOutlookFolder() As String
        On Error GoTo errorhandler

        Dim i As ListViewItem
        Dim objFolder As Outlook.MAPIFolder
        Dim objNameSpace As Outlook.NameSpace
        Dim outApp As Microsoft.Office.Interop.Outlook.Application = New Microsoft.Office.Interop.Outlook.Application
        objNameSpace = outApp.GetNamespace("MAPI")
        objNameSpace.Logon(gMailboxes(gActiveMailboxIndex).strOutlookProfile, , 1)

        ' Sets the result to Nothing up front so every early exit returns Nothing unless a folder
        ' is picked.
        SelectOutlookFolder = Nothing

        'Add contents of Mailbox
        With frmSelectOutlookFolders.lvFolders
            'Loop through every folder in Outlook
            For Each objFolder In objNameSpace.Folders
                i = New ListViewItem
                i.Text = objFolder.FolderPath
                .Items.Add(i)
            Next
        End With

        'Rem Variant to view subfolders
        frmSelectOutlookFolders.ShowDialog()
        If frmSelectOutlookFolders.lvFolders.CheckedItems.Count > 0 Then
            For Each i In frmSelectOutlookFolders.lvFolders.Items
                If i.Checked Then
                    For Each objFolder In objNameSpace.Folders
                        If objFolder.FolderPath = i.Text Then
                            ListFolders(objFolder.Folders)
                            Exit For
                        End If
                    Next
                End If
            Next

            ' Set before ShowDialog so the dialog has the flag when it loads.
            frmOutlookFolders.bSingleSelect = True
            frmOutlookFolders.ShowDialog()

            ' This uses the selection, not the check boxes. Zero or several selected rows leave
            ' the result as Nothing.
            If frmOutlookFolders.lvFolders.SelectedItems.Count = 1 Then SelectOutlookFolder = frmOutlookFolders.lvFolders.SelectedItems(0).Text

            frmOutlookFolders.Dispose()
        End If

        frmSelectOutlookFolders.Dispose()

        objNameSpace.Logoff()

        outApp = Nothing
        objNameSpace = Nothing
        Exit Function

errorhandler:
        MessageBox.Show("ERROR in SelectOutlookFolder: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    ''' <summary>
    ''' Linear, exact and case-sensitive comparison of each entry's ToString with strName. An empty
    ''' list gives False.
    ''' </summary>
    Private Function itemExists(ByVal strName As String, ByVal iList As ListBox) As Boolean
        For i As Short = 0 To iList.Items.Count - 1
            If iList.Items.Item(i).ToString = strName Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Depth-first and pre-order: each folder is added before its subfolders, so children appear
    ''' right after their parent. For example: Inbox, Inbox\A, Inbox\A\B, then Sent.
    ''' </summary>
    Private Sub ListFolders(ByVal lFldr As Outlook.Folders)
        Dim i As ListViewItem
        Dim objFolder As Outlook.MAPIFolder
        For Each objFolder In lFldr
            i = New ListViewItem
            i.Text = objFolder.FolderPath
            frmOutlookFolders.lvFolders.Items.Add(i)
            ' The recursion ends at folders whose Folders collection is empty.
            ListFolders(objFolder.Folders)
        Next
    End Sub

    Private Sub cmdSourceBrowseOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSourceBrowseOutlook.Click
        ' Asks before browsing because browsing starts Outlook; answering No leaves lbSource
        ' untouched.
        If MessageBox.Show("Outlook will now be started to query the available folders! Continue?", "Query Outlook", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            SelectOutlookFolders(lbSource)
        End If
    End Sub

    Private Sub cmdCopyBrowseOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyBrowseOutlook.Click
        If MessageBox.Show("Outlook will now be started to query the available folders! Continue?", "Query Outlook", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' Same confirmation as for lbSource; checked paths are added to the copy folder list.
            SelectOutlookFolders(lbCopyFolderList)
        End If
    End Sub

    ''' <summary>
    ''' Ties the error folder and category controls, with their browse and popup buttons, to the
    ''' checkbox, so they are editable only while moving to an error folder is on.
    ''' </summary>
    Private Sub chkMove2Error_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMove2Error.CheckedChanged
        txtErrorFolder.Enabled = chkMove2Error.Checked
        cmdBrowseErrorFolder.Enabled = chkMove2Error.Checked
        PictureBox1.Enabled = chkMove2Error.Checked
        lblCategory.Enabled = chkMove2Error.Checked
        txtSourceCategory.Enabled = chkMove2Error.Checked
        PictureBox2.Enabled = chkMove2Error.Checked
    End Sub

    Private Sub cmdBrowseErrorFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseErrorFolder.Click
        If MessageBox.Show("Outlook will now be started to query the available folders! Continue?", "Query Outlook", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' The returned path replaces the current text. A Nothing result, such as after a
            ' cancel, clears the box.
            txtErrorFolder.Text = SelectOutlookFolder()
        End If
    End Sub

    ''' <summary>
    ''' The picture sits directly on tabSource with no inner group box, so one fewer offset is added
    ''' than for the export tab buttons.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        txtErrorFolder.Focus()
        Dim x As Integer = e.X + PictureBox1.Left + gbTaskname.Location.X + tabMain.Location.X + tabSource.Left
        Dim y As Integer = e.Y + PictureBox1.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabSource.Top
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub

    Private Sub cmdTestRE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTestRE.Click
        frmTestRE.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same tabSource calculation as PictureBox1, but it focuses the category box.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox2.MouseDown
        txtSourceCategory.Focus()
        Dim x As Integer = e.X + PictureBox2.Left + gbTaskname.Location.X + tabMain.Location.X + tabSource.Left
        Dim y As Integer = e.Y + PictureBox2.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabSource.Top
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub

    ''' <summary>
    ''' Focuses the move category box; the offsets are those of gbMove on tabExport.
    ''' </summary>
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox3.MouseDown
        txtMoveCategory.Focus()
        Dim x As Integer = e.X + PictureBox3.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbMove.Location.X
        Dim y As Integer = e.Y + PictureBox3.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbMove.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub
    ''' <summary>
    ''' Same calculation as PictureBox3, also with gbMove as the enclosing group box, but it focuses
    ''' the copy category box.
    ''' </summary>
    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox4.MouseDown
        txtCopyCategory.Focus()
        Dim x As Integer = e.X + PictureBox4.Left + gbTaskname.Location.X + tabMain.Location.X + tabExport.Left + gbMove.Location.X
        Dim y As Integer = e.Y + PictureBox4.Top + gbTaskname.Location.Y + tabMain.Location.Y + tabExport.Top + gbMove.Location.Y
        PopupMenus.DisplayPopupMenu(x, y, Me.Handle)
    End Sub

End Class
End Namespace
