' Lets the task properties form pick Outlook folders by starting Outlook and logging on with a
' value read by name from the active mailbox entry. It lists the top-level stores in one dialog,
' then recursively fills a second dialog with every subfolder of the checked stores.
' SelectOutlookFolders appends the checked paths to a caller's list box, skipping duplicates;
' SelectOutlookFolder returns a single selected path. Both dialogs are shared form instances, so
' they are filled before ShowDialog and disposed afterwards.
Imports MailDaemonManager

Namespace Configuration_Manager
Partial Public Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Disable Warning IDE1006 ' Naming Styles
    Private Sub SelectOutlookFolders(ByRef lbListbox As System.Windows.Forms.ListBox)
#Enable Warning IDE1006 ' Naming Styles

        ' Any failure below jumps to errTrap, which shows Err.Description in a message box and
        ' leaves the sub.
        On Error GoTo errTrap

        Dim oApp As New Microsoft.Office.Interop.Outlook.Application()

        'Get the NameSpace and Logon information.
        Dim oNS As Microsoft.Office.Interop.Outlook.NameSpace = oApp.GetNamespace(PathHelper.AddQueue(45656))

        'Log on by using a dialog box to choose the profile.
        oNS.Logon(CallByName(gMailboxes(gActiveMailboxIndex), PathHelper.AddQueue(23833), CallType.Get), Reflection.Missing.Value, 1, Reflection.Missing.Value)

        Dim oFolders As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim oItem As ListViewItem
        With frmSelectOutlookFolders.lvFolders
            ' Only the top-level stores go in here; their FolderPath text is later used to find
            ' each store again.
            For Each oFolders In oNS.Folders
                oItem = New ListViewItem
                oItem.Text = oFolders.FolderPath
                .Items.Add(oItem)
            Next
        End With

        frmSelectOutlookFolders.ShowDialog()

        If frmSelectOutlookFolders.lvFolders.CheckedItems.Count > 0 Then
            For Each oItem In frmSelectOutlookFolders.lvFolders.Items
                If oItem.Checked = True Then
                    ' Each checked store is matched by comparing FolderPath with the item text,
                    ' and its subfolders are added by ListFolders, so folders from several checked
                    ' stores accumulate in one list.
                    For Each oFolders In oNS.Folders
                        If oFolders.FolderPath = oItem.Text Then
                            ListFolders(oFolders.Folders)
                            Exit For
                        End If
                    Next
                End If
            Next

            frmOutlookFolders.ShowDialog()

            For Each oItem In frmOutlookFolders.lvFolders.Items
                ' Only checked folders are added, and itemExists skips paths the list box already
                ' holds, so choosing the same folder twice leaves one entry.
                If oItem.Checked = True AndAlso (itemExists(oItem.Text, lbListbox) = False) Then
                    lbListbox.Items.Add(oItem.Text)
                End If
            Next
            frmOutlookFolders.Dispose()
        End If
        frmSelectOutlookFolders.Dispose()

        oNS.Logoff()
        ' Quitting closes the Outlook application object created at the start of the sub.
        oApp.Quit()
        oApp = Nothing
        oNS = Nothing

        Exit Sub

errTrap:
        MessageBox.Show(PathHelper.AddQueue(45665) & Err.Description & PathHelper.AddQueue(45728), PathHelper.AddQueue(24026), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
    End Sub

    Private Function SelectOutlookFolder() As String

        On Error GoTo errTrap

        Dim oApp As New Microsoft.Office.Interop.Outlook.Application()

        'Get the NameSpace and Logon information.
        Dim oNS As Microsoft.Office.Interop.Outlook.NameSpace = oApp.GetNamespace(PathHelper.AddQueue(45656))

        'Log on by using a dialog box to choose the profile.
        oNS.Logon(CallByName(gMailboxes(gActiveMailboxIndex), PathHelper.AddQueue(23833), CallType.Get), Reflection.Missing.Value, 1, Reflection.Missing.Value)

        Dim oFolders As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim oItem As ListViewItem
        With frmSelectOutlookFolders.lvFolders
            For Each oFolders In oNS.Folders
                oItem = New ListViewItem
                oItem.Text = oFolders.FolderPath
                .Items.Add(oItem)
            Next
        End With

        frmSelectOutlookFolders.ShowDialog()

        If frmSelectOutlookFolders.lvFolders.CheckedItems.Count > 0 Then
            For Each oItem In frmSelectOutlookFolders.lvFolders.Items
                If oItem.Checked = True Then
                    For Each oFolders In oNS.Folders
                        If oFolders.FolderPath = oItem.Text Then
                            ListFolders(oFolders.Folders)
                            Exit For
                        End If
                    Next
                End If
            Next

            ' The flag is set before ShowDialog, and this function reads SelectedItems rather than
            ' checked items.
            frmOutlookFolders.bSingleSelect = True
            frmOutlookFolders.ShowDialog()

            ' A path is returned only when exactly one item is selected; otherwise the String
            ' result keeps its default of Nothing.
            If frmOutlookFolders.lvFolders.SelectedItems.Count = 1 Then
                SelectOutlookFolder = frmOutlookFolders.lvFolders.SelectedItems(0).Text
            End If

            frmOutlookFolders.Dispose()
        End If
        frmSelectOutlookFolders.Dispose()

        ' Unlike SelectOutlookFolders, this function logs off but does not call Quit.
        oNS.Logoff()

        oApp = Nothing
        oNS = Nothing
        Exit Function

errTrap:
        MessageBox.Show(PathHelper.AddQueue(45799) & Err.Description, PathHelper.AddQueue(24026), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Function
    End Function

    ''' <summary>
    ''' Compares each item's ToString with strName exactly, so matching is case-sensitive and stops
    ''' at the first hit.
    ''' </summary>
    Private Function itemExists(ByVal strName As String, ByVal iList As System.Windows.Forms.ListBox) As Boolean
        Dim iIndex As Short
        For iIndex = 0 To iList.Items.Count - 1
            If iList.Items(iIndex).ToString = strName Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub ListFolders(ByVal lFldr As Microsoft.Office.Interop.Outlook.Folders)

        Dim oFolder As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim oItem As ListViewItem
        ' Walks the tree depth-first, adding each folder before its children, so a parent is
        ' listed directly above its subtree, e.g. Inbox, Inbox\A, Inbox\A\B, then Sent.
        For Each oFolder In lFldr
            oItem = New ListViewItem
            oItem.Text = oFolder.FolderPath
            frmOutlookFolders.lvFolders.Items.Add(oItem)
            ListFolders(oFolder.Folders)
        Next

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub lbSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        ' A valid selection enables the remove button; an index of -1 leaves the button unchanged
        ' rather than disabling it.
        If lbSource.SelectedIndex <> -1 Then
            cmdSourceRemove.Enabled = True
        End If
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Cancel only closes the form; nothing in this handler writes the entered values back.
        Me.Close()
    End Sub
End Class
End Namespace
