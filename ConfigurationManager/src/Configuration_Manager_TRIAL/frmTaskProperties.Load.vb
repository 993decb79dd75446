' Fills the task-properties dialog from the task record at index gActiveTask in the shared gTasks
' array when the form loads, so gActiveTask must point at a valid entry before the form is shown.
' Flags become check boxes, text fields become text boxes, and packed strings are unpacked: folder
' lists are split on "]:[", and day and hour schedules are read one character per check box. Any
' runtime error jumps to one handler that reports it, and the controls after the failing step are
' left unfilled.
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Namespace Configuration_Manager_TRIAL
Partial Public Class frmTaskProperties
    Inherits System.Windows.Forms.Form

#Region "Form Events"


    Private Sub frmTaskProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'This sub sets up the dialog for the selected task
        On Error GoTo LocalError

        Dim I As Integer, J As Integer
        Dim aList() As String

        ' The help file is looked up in the same directory as the running executable.
        myHelp.HelpNamespace = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & "MailDaemon.chm"

        'Set up dialog defaults
        cmbExportFormat.SelectedIndex = 0

        ReDim aList(0)

        'Assign the data fields in the dialog
        gbTaskname.Text = gActiveMailbox & "::" & gTasks(gActiveTask).strname
        ' A value other than "DEFAULT" or "FOLDER" leaves both source option buttons as they were.
        Select Case gTasks(gActiveTask).strInboxOption
            Case "DEFAULT"
                optSourceDefaultInbox.Checked = True
            Case "FOLDER"
                optSourceFolders.Checked = True
        End Select
        aList = Split(gTasks(gActiveTask).strInboxFolder, "]:[", -1, CompareMethod.Text)
        ' Closed by its title-bar button, the form is kept and Load runs again on the same lists.
        lbSource.Items.Clear()

        ' The loop stops one element short of the end, so text after the last separator is never
        ' listed. For example, "Inbox]:[Archive]:[" splits into "Inbox", "Archive" and "", and
        ' both names are added. Empty entries between separators are skipped.
        For I = 0 To UBound(aList) - 1
            If aList(I) <> "" Then Call lbSource.Items.Add(aList(I))
        Next
        ' Integer flags are converted to Boolean, so any nonzero value checks the box.
        chkSourceUnreadOnly.Checked = gTasks(gActiveTask).intUnreadMailOnly
        chkSourceMarkRead.Checked = gTasks(gActiveTask).intMarkAsRead
        chkSourceDelete.Checked = gTasks(gActiveTask).intAutoDeleteMessage
        chkMove2Error.Checked = gTasks(gActiveTask).intMove2Error
        txtErrorFolder.Text = gTasks(gActiveTask).strErrorFolder
        txtSourceCategory.Text = gTasks(gActiveTask).strErrorCategory
        txtFilterSenderName.Text = gTasks(gActiveTask).strFilterSenderName
        txtFilterSenderAddress.Text = gTasks(gActiveTask).strFilterAddress
        txtFilterSubject.Text = gTasks(gActiveTask).strFilterSubject
        txtFilterAttachment.Text = gTasks(gActiveTask).strFilterAttachments
        chkFiltersCS.Checked = gTasks(gActiveTask).intFiltersCS
        ' strValidRunDays holds one character per weekday, Monday first. Each character is
        ' converted to Boolean, so "1" checks and "0" clears. A string shorter than seven
        ' characters gives an empty Mid$, which cannot be converted and raises the error handler.
        chkMonday.Checked = Mid$(gTasks(gActiveTask).strValidRunDays, 1, 1)
        chkTuesday.Checked = Mid$(gTasks(gActiveTask).strValidRunDays, 2, 1)
        chkWednesday.Checked = Mid$(gTasks(gActiveTask).strValidRunDays, 3, 1)
        chkThursday.Checked = Mid$(gTasks(gActiveTask).strValidRunDays, 4, 1)
        chkFriday.Checked = Mid$(gTasks(gActiveTask).strValidRunDays, 5, 1)
        chkSaturday.Checked = Mid$(gTasks(gActiveTask).strValidRunDays, 6, 1)
        chkSunday.Checked = Mid$(gTasks(gActiveTask).strValidRunDays, 7, 1)
        ' strValidRunHours holds 24 flags, and position n+1 is hour n. For example,
        ' "000000001111111111000000" checks chkVR08 through chkVR17.
        chkVR00.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 1, 1)
        chkVR01.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 2, 1)
        chkVR02.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 3, 1)
        chkVR03.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 4, 1)
        chkVR04.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 5, 1)
        chkVR05.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 6, 1)
        chkVR06.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 7, 1)
        chkVR07.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 8, 1)
        chkVR08.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 9, 1)
        chkVR09.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 10, 1)
        chkVR10.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 11, 1)
        chkVR11.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 12, 1)
        chkVR12.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 13, 1)
        chkVR13.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 14, 1)
        chkVR14.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 15, 1)
        chkVR15.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 16, 1)
        chkVR16.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 17, 1)
        chkVR17.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 18, 1)
        chkVR18.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 19, 1)
        chkVR19.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 20, 1)
        chkVR20.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 21, 1)
        chkVR21.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 22, 1)
        chkVR22.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 23, 1)
        chkVR23.Checked = Mid$(gTasks(gActiveTask).strValidRunHours, 24, 1)
        chkExport.Checked = gTasks(gActiveTask).intDoExport
        txtExportOutputdir.Text = gTasks(gActiveTask).strOutputDirectory
        chkExportCreateSubdir.Checked = gTasks(gActiveTask).intCreateDirectory
        chkExportExportAttachments.Checked = gTasks(gActiveTask).intSaveAttachments
        ' intExportType is stored one-based, so 3 selects combo index 2, while 0 keeps the default
        ' first entry.
        If gTasks(gActiveTask).intExportType > 0 Then cmbExportFormat.SelectedIndex = gTasks(gActiveTask).intExportType - 1
        txtExportFilename.Text = gTasks(gActiveTask).strExportFilename
        chkExportNumberFiles.Checked = gTasks(gActiveTask).intExportNumberFiles
        chkExportSaveMetainfo.Checked = gTasks(gActiveTask).intExportSaveMetaInfo
        txtExportMetainfoFile.Text = gTasks(gActiveTask).strExportMetaInfoFile
        chkExportExportContent.Checked = gTasks(gActiveTask).intExportContent
        chkCopy.Checked = gTasks(gActiveTask).intDoCopy
        ' The copy-folder list uses the same "]:[" format and the same skip-last loop as the
        ' source folders.
        aList = Split(gTasks(gActiveTask).strCopyFolders, "]:[", -1, CompareMethod.Text)
        lbCopyFolderList.Items.Clear()

        For J = 0 To UBound(aList) - 1
            If aList(J) <> "" Then Call lbCopyFolderList.Items.Add(aList(J))
        Next
        chkCopyAutoCreate.Checked = gTasks(gActiveTask).intCopyAutoCreate
        txtCopyCategory.Text = gTasks(gActiveTask).strCopyCategory
        chkForward.Checked = gTasks(gActiveTask).intDoForward
        txtForwardRecipients.Text = gTasks(gActiveTask).strForwardRecipients
        chkNotify.Checked = gTasks(gActiveTask).intDoNotify
        txtNotifyRecipients.Text = gTasks(gActiveTask).strNotifyRecipients
        txtNotifySubject.Text = gTasks(gActiveTask).strNotifySubject
        ' The stored message keeps line breaks as the marker "]|[", which is turned back into CRLF
        ' for the multiline text box.
        txtNotifyMessageText.Text = Replace(gTasks(gActiveTask).strNotifyMessageText, "]|[", vbCrLf)
        txtNotifyAttachment.Text = gTasks(gActiveTask).strNotifyAttachment
        chkNotifyFail.Checked = gTasks(gActiveTask).intNotifyFailOnError
        chkMove.Checked = gTasks(gActiveTask).intDoMove
        txtMoveDestinationFolder.Text = gTasks(gActiveTask).strOutputFolder
        chkMoveAutoCreate.Checked = gTasks(gActiveTask).intMoveAutoCreate
        txtMoveCategory.Text = gTasks(gActiveTask).strMoveCategory

        ' The dialog always reopens on the first tab, whichever tab was active when it last
        ' closed.
        tabMain.SelectedIndex = 0

        ' Exit Sub keeps a successful load from falling through into the error handler.
        Exit Sub

LocalError:

        ' Err.Description names the failure, and controls already filled keep their new values.
        MessageBox.Show("ERROR in Load: " & Err.Description, _
                            "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

#End Region

End Class
End Namespace
