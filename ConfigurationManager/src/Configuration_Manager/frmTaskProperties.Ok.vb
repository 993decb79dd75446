' Copies the settings shown on the task properties dialog into the task object currently being
' edited, then marks the main form as changed and closes the dialog. Each setting is written by a
' late-bound CallByName call on gTasks(gActiveTask) using a "Section:Key" name. The task object
' and its keys are therefore joined only by these strings. Lists and groups of checkboxes are
' built up by reading the stored value back and appending to it, so the order of the writes
' matters. An error at any point jumps to one handler, which shows a message and leaves the dialog
' open.
Namespace Configuration_Manager
Partial Public Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Runs when OK is pressed. gTasks and gActiveTask must already point at the task being edited.
    ''' Every value goes straight into that object, with no buffered copy, so each write takes
    ''' effect as it happens. If a write fails partway, the keys written before it keep their new
    ''' values and the rest keep their old ones. In that case gChanged is not set and the form stays
    ''' open.
    ''' </summary>
    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        'Save data
        On Error GoTo Err_Handler
        Dim i As Integer
        ' Only the default-inbox option is tested, so any other state of the radio pair saves
        ' "Outlook_Other". The folder list below is saved in both cases.
        If optSourceDefaultInbox.Checked = True Then
            CallByName(gTasks(gActiveTask), "General:Source", CallType.Let, "Outlook_Default")
        Else
            CallByName(gTasks(gActiveTask), "General:Source", CallType.Let, "Outlook_Other")
        End If
        ' The value must be cleared first because the loop below appends to it. Without this
        ' reset, the folders would be added after the ones saved last time.
        CallByName(gTasks(gActiveTask), "General:SourceInbox", CallType.Let, "")
        If lbSource.Items.Count > 0 Then
            For i = 0 To lbSource.Items.Count - 1
                ' Each item is read back, extended and written again, so the stored value ends up
                ' as every folder followed by a semicolon. For example, items "A" and "B" give
                ' "A;B;". An empty list leaves the empty string set just above.
                CallByName(gTasks(gActiveTask), "General:SourceInbox", CallType.Let, CallByName(gTasks(gActiveTask), "General:SourceInbox", CallType.Get) & lbSource.Items(i).ToString & ";")
            Next
        End If
        ' Plain checkbox settings such as this one store the Boolean Checked value directly.
        CallByName(gTasks(gActiveTask), "General:SourceUnreadOnly", CallType.Let, chkSourceUnreadOnly.Checked)
        CallByName(gTasks(gActiveTask), "General:SourceDelete", CallType.Let, chkSourceDelete.Checked)
        CallByName(gTasks(gActiveTask), "General:SourceMarkRead", CallType.Let, chkSourceMarkRead.Checked)
        ' Unlike the Boolean settings nearby, this flag is stored as the integer 1 or 0.
        If chkMove2Error.Checked = True Then
            CallByName(gTasks(gActiveTask), "General:Move2Error", CallType.Let, 1)
        Else
            CallByName(gTasks(gActiveTask), "General:Move2Error", CallType.Let, 0)
        End If
        ' The folder text is stored even when chkMove2Error is off, so the name is kept for a
        ' later change.
        CallByName(gTasks(gActiveTask), "General:ErrorMoveFolder", CallType.Let, txtErrorFolder.Text)
        CallByName(gTasks(gActiveTask), "General:Category", CallType.Let, txtSourceCategory.Text)
        CallByName(gTasks(gActiveTask), "Filter:UseReceivedTime", CallType.Let, chkUseReceivedTime.Checked)
        ' The received value is saved as typed; no conversion or range check happens here.
        CallByName(gTasks(gActiveTask), "Filter:ReceivedValue", CallType.Let, txtReceivedValue.Text)
        CallByName(gTasks(gActiveTask), "Filter:Name", CallType.Let, txtFilterSenderName.Text)
        CallByName(gTasks(gActiveTask), "Filter:EMailAddress", CallType.Let, txtFilterSenderAddress.Text)
        CallByName(gTasks(gActiveTask), "Filter:Subject", CallType.Let, txtFilterSubject.Text)
        CallByName(gTasks(gActiveTask), "Filter:Attachment", CallType.Let, txtFilterAttachment.Text)
        CallByName(gTasks(gActiveTask), "Filter:CaseSensitiveFilters", CallType.Let, chkFiltersCS.Checked)
        'Days of the Week
        If chkMonday.Checked = True Then
            ' Builds a 21-character string from seven three-character tokens, Monday first. A
            ' checked day adds "mon" and an unchecked day adds "nmo". This first write uses Let
            ' alone and so replaces the old value. With only Monday and Friday checked, the result
            ' is "monnmonmonmomonnmonmo", and day k (Monday = 0) sits at characters 3k to 3k+2.
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, "nmo")
        End If
        If chkTuesday.Checked = True Then
            ' Get returns the value written by the step just before, so these blocks must run in
            ' this order. Reordering them would change which character range each day occupies.
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "nmo")
        End If
        If chkWednesday.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "nmo")
        End If
        If chkThursday.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "nmo")
        End If
        If chkFriday.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "nmo")
        End If
        If chkSaturday.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "nmo")
        End If
        If chkSunday.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:DaysOfWeek", CallType.Get) & "nmo")
        End If
        'Valid Range
        If chkVR00.Checked = True Then
            ' Uses the same token scheme across the 24 checkboxes chkVR00 to chkVR23, giving a
            ' 72-character string. This unconditional first Let drops the previous value. The box
            ' with suffix nn owns characters 3*nn to 3*nn+2, counting from 0. For example, a
            ' checked chkVR05 puts "mon" at characters 15 to 17.
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, "nmo")
        End If
        If chkVR01.Checked = True Then
            ' This is the second token, characters 3 to 5. Each later block appends one more token
            ' in suffix order.
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR02.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR03.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR04.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR05.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR06.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR07.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR08.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR09.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR10.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR11.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR12.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR13.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR14.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR15.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR16.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR17.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR18.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR19.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR20.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR21.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR22.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        If chkVR23.Checked = True Then
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "mon")
        Else
            CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Let, CallByName(gTasks(gActiveTask), "Filter:ValidRange", CallType.Get) & "nmo")
        End If
        '=================================================================================================
        'Export
        CallByName(gTasks(gActiveTask), "Export:ActiveExport", CallType.Let, chkExport.Checked)
        ' The Export section starts here. Folder and file-name fields are stored exactly as typed;
        ' nothing checks here whether the directory exists.
        CallByName(gTasks(gActiveTask), "Export:Export_Output", CallType.Let, txtExportOutputdir.Text)
        CallByName(gTasks(gActiveTask), "Export:CreateExportSubdirs", CallType.Let, chkExportCreateSubdir.Checked)
        CallByName(gTasks(gActiveTask), "Export:Export_ExportAttachments", CallType.Let, chkExportExportAttachments.Checked)
        CallByName(gTasks(gActiveTask), "Export:SaveAttachments", CallType.Let, chkExportSaveAttachments.Checked)
        CallByName(gTasks(gActiveTask), "Export:Export_NumberAttachments", CallType.Let, chkExportNumberAttachments.Checked)
        ' SelectedIndex counts from zero, so the first format in the combo box is stored as 1.
        ' With nothing selected, SelectedIndex is -1 and 0 is stored.
        CallByName(gTasks(gActiveTask), "Export:ExportFileFormat", CallType.Let, cmbExportFormat.SelectedIndex + 1)
        CallByName(gTasks(gActiveTask), "Export:ExportFileName", CallType.Let, txtExportFilename.Text)
        CallByName(gTasks(gActiveTask), "Export:ExportNumberFiles", CallType.Let, chkExportNumberFiles.Checked)
        CallByName(gTasks(gActiveTask), "Export:ExportMetaInfo", CallType.Let, chkExportSaveMetainfo.Checked)
        CallByName(gTasks(gActiveTask), "Export:ExportMetaInfoLogFile", CallType.Let, txtExportMetainfoFile.Text)
        CallByName(gTasks(gActiveTask), "Export:ExportContent", CallType.Let, chkExportExportContent.Checked)
        'Copy
        CallByName(gTasks(gActiveTask), "Copy:ActiveCopy", CallType.Let, chkCopy.Checked)
        ' The reset is needed for the same reason as General:SourceInbox, because the loop below
        ' appends each destination followed by ";".
        CallByName(gTasks(gActiveTask), "Copy:Destination", CallType.Let, "")
        If lbCopyFolderList.Items.Count > 0 Then
            For i = 0 To lbCopyFolderList.Items.Count - 1
                ' & binds more loosely than +, so the grouping here is (stored value + folder) &
                ' ";".
                CallByName(gTasks(gActiveTask), "Copy:Destination", CallType.Let, CallByName(gTasks(gActiveTask), "Copy:Destination", CallType.Get) + lbCopyFolderList.Items(i).ToString & ";")
            Next
        End If
        ' Auto-create and category are saved whether or not the Copy action is enabled.
        CallByName(gTasks(gActiveTask), "Copy:AutoCreateFolder", CallType.Let, chkCopyAutoCreate.Checked)
        CallByName(gTasks(gActiveTask), "Copy:Category", CallType.Let, txtCopyCategory.Text)
        '=================================================================================================
        'Forward
        CallByName(gTasks(gActiveTask), "Forward:Forward", CallType.Let, chkForward.Checked)
        ' Recipients are stored as one text field as typed; nothing here splits or checks the
        ' addresses.
        CallByName(gTasks(gActiveTask), "Forward:Recipients", CallType.Let, txtForwardRecipients.Text)
        ' If the Outlook option is not checked, "MAPI" is stored, whatever the state of the other
        ' option.
        If optForwardOutlook.Checked = True Then
            CallByName(gTasks(gActiveTask), "Forward:ForwardMethod", CallType.Let, "Outlook")
        Else
            CallByName(gTasks(gActiveTask), "Forward:ForwardMethod", CallType.Let, "MAPI")
        End If
        CallByName(gTasks(gActiveTask), "Forward:ForwardSenderName", CallType.Let, txtForwardSenderName.Text)
        CallByName(gTasks(gActiveTask), "Forward:ForwardSenderAddress", CallType.Let, txtForwardSenderAddress.Text)
        '=================================================================================================
        'Notification
        CallByName(gTasks(gActiveTask), "Notification:Notification", CallType.Let, chkNotify.Checked)
        CallByName(gTasks(gActiveTask), "Notification:Recipients", CallType.Let, txtNotifyRecipients.Text)
        CallByName(gTasks(gActiveTask), "Notification:Subject", CallType.Let, txtNotifySubject.Text)
        ' Each CR+LF pair is replaced with the marker "#10#" so the message is stored on one line.
        ' For example, "Hi" + vbCrLf + "Bye" becomes "Hi#10#Bye". A lone CR or LF is left
        ' unchanged.
        CallByName(gTasks(gActiveTask), "Notification:Message", CallType.Let, Replace(txtNotifyMessageText.Text, vbCrLf, "#10#"))
        CallByName(gTasks(gActiveTask), "Notification:Attachment", CallType.Let, txtNotifyAttachment.Text)
        ' Stored as the integer 1 or 0, like General:Move2Error, rather than as a Boolean.
        If chkNotifyFail.Checked = True Then
            CallByName(gTasks(gActiveTask), "Notification:NotifyFail", CallType.Let, 1)
        Else
            CallByName(gTasks(gActiveTask), "Notification:NotifyFail", CallType.Let, 0)
        End If
        ' Uses the same fallback as the forward method: anything other than the Outlook option
        ' saves "MAPI".
        If optUseOutlookNotify.Checked = True Then
            CallByName(gTasks(gActiveTask), "Notification:NotifyMethod", CallType.Let, "Outlook")
        Else
            CallByName(gTasks(gActiveTask), "Notification:NotifyMethod", CallType.Let, "MAPI")
        End If
        CallByName(gTasks(gActiveTask), "Notification:NotifySenderName", CallType.Let, txtSenderNameNotify.Text)
        CallByName(gTasks(gActiveTask), "Notification:NotifySenderAddress", CallType.Let, txtSenderAddressNotify.Text)
        '=================================================================================================
        'Move
        CallByName(gTasks(gActiveTask), "Move:ActiveMove", CallType.Let, chkMove.Checked)
        ' The destination folder and its options are stored even when chkMove is off, so they are
        ' kept for later.
        CallByName(gTasks(gActiveTask), "Move:MoveFolder", CallType.Let, txtMoveDestinationFolder.Text)
        CallByName(gTasks(gActiveTask), "Move:AutoCreate", CallType.Let, chkMoveAutoCreate.Checked)
        CallByName(gTasks(gActiveTask), "Move:Category", CallType.Let, txtMoveCategory.Text)
        ' The ICTV keys are written only when bICTV is True; otherwise whatever those keys held on
        ' the task object is left unchanged. Within this block, exportoptions takes the combo box
        ' Text rather than an index, so the displayed wording itself is stored.
        If bICTV = True Then
            '=================================================================================================
            'Export ICTV
            CallByName(gTasks(gActiveTask), "ICTV:execute", CallType.Let, chkICTV.Checked)
            CallByName(gTasks(gActiveTask), "ICTV:rubriek", CallType.Let, txtICTVrubriek.Text)
            CallByName(gTasks(gActiveTask), "ICTV:fileformats", CallType.Let, txtICTVfileformats.Text)
            CallByName(gTasks(gActiveTask), "ICTV:description", CallType.Let, txtICTVdesc_re.Text)
            CallByName(gTasks(gActiveTask), "ICTV:Outputdir", CallType.Let, txtICTVoutputdir.Text)
            CallByName(gTasks(gActiveTask), "ICTV:site", CallType.Let, txtICTVsite.Text)
            'Notify fail
            If chkICTVnotify.Checked = True Then
                ' Stored as the integer 1 or 0, like the other notify-fail flags.
                CallByName(gTasks(gActiveTask), "ICTV:NotifyFail", CallType.Let, 1)
            Else
                CallByName(gTasks(gActiveTask), "ICTV:NotifyFail", CallType.Let, 0)
            End If
            CallByName(gTasks(gActiveTask), "ICTV:NotifyFailSubject", CallType.Let, txtICTVnotifymessageSubject.Text)
            ' Unlike Notification:Message, these ICTV message bodies are stored without the "#10#"
            ' replacement. Any line breaks typed into the box therefore reach the task object
            ' unchanged.
            CallByName(gTasks(gActiveTask), "ICTV:NotifyFailMessage", CallType.Let, txtICTVnotifymessage.Text)
            'Notify succes
            If chkICTVnotifySucces.Checked = True Then
                ' The success flag is also stored as the integer 1 or 0.
                CallByName(gTasks(gActiveTask), "ICTV:NotifySucces", CallType.Let, 1)
            Else
                CallByName(gTasks(gActiveTask), "ICTV:NotifySucces", CallType.Let, 0)
            End If
            CallByName(gTasks(gActiveTask), "ICTV:NotifySuccesSubject", CallType.Let, txtICTVnotifymessageSuccesSubject.Text)
            CallByName(gTasks(gActiveTask), "ICTV:NotifySuccesMessage", CallType.Let, txtICTVnotifymessageSucces.Text)
            'Notify Method
            If optICTVuseOutlook.Checked = True Then
                ' Any state other than the Outlook option stores "MAPI".
                CallByName(gTasks(gActiveTask), "ICTV:NotifyMethod", CallType.Let, "Outlook")
            Else
                CallByName(gTasks(gActiveTask), "ICTV:NotifyMethod", CallType.Let, "MAPI")
            End If
            CallByName(gTasks(gActiveTask), "ICTV:NotifySenderName", CallType.Let, txtICTVsenderName.Text)
            CallByName(gTasks(gActiveTask), "ICTV:NotifySenderAddress", CallType.Let, txtICTVsenderAddress.Text)
            'Export
            CallByName(gTasks(gActiveTask), "ICTV:exportoptions", CallType.Let, cmbICTVexportOption.Text)
        End If
        ' Setting gChanged on the main form tells the rest of the program that a task was edited.
        ' This line is reached only when every write above succeeded.
        My.Forms.frmMain.gChanged = True
        Me.Close()
        ' Exit Sub keeps the success path from falling through into the error message below.
        Exit Sub
Err_Handler:
        ' Err.Description holds the text of whatever error caused the jump. The form is not
        ' closed, so the user can correct the entries and press OK again, which rewrites every key
        ' from the controls.
        MessageBox.Show("Failed to validate data. Error:" & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' The handler ends without Resume, so none of the skipped writes are attempted again.
        Exit Sub
    End Sub
End Class
End Namespace
