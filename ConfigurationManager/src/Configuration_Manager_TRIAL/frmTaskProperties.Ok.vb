' Saves the Task Properties dialog by copying every control's value into the task record at
' gActiveTask in the shared gTasks collection, then sets frmMain.gChanged and closes the form.
' Multi-item inputs are turned into single strings: list boxes become "]:["-joined folder lists,
' the seven weekday boxes become a 7-character 0/1 string, and the 24 hour boxes become a
' 24-character 0/1 string. Notification text has its line breaks encoded as "]|[". gActiveTask
' must already point at a valid entry before Ok is clicked, because every assignment indexes
' gTasks with it.
Imports Microsoft.Office.Interop
Namespace Configuration_Manager_TRIAL
Partial Public Class frmTaskProperties
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes straight into the live task record with no separate validation pass, so the record is
	''' only partly updated if a step fails.
	''' </summary>
	Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
		' Any runtime error jumps to the handler at the end. Fields written before the failure
		' keep their new values, and gChanged is not set.
		On Error GoTo ERR_cmdOk_Click

		' The same loop index is reused by both the source-folder loop and the copy-folder loop.
		Dim x As Integer


		' Any state other than the default-inbox option being checked is stored as "FOLDER".
		If optSourceDefaultInbox.Checked = True Then
			gTasks.Item(gActiveTask).strInboxOption = "DEFAULT"
		Else
			gTasks.Item(gActiveTask).strInboxOption = "FOLDER"
		End If
		' The field is cleared first so the loop rebuilds it from scratch. Without this, the
		' current list would be appended to the previously saved value.
		gTasks.Item(gActiveTask).strInboxFolder = ""
		If lbSource.Items.Count > 0 Then
			' Each entry is followed by "]:[", including the last one. For example, items
			' "Inbox\A" and "Inbox\B" give "Inbox\A]:[Inbox\B]:[", and an empty list leaves "".
			For x = 0 To lbSource.Items.Count - 1
				gTasks.Item(gActiveTask).strInboxFolder = gTasks.Item(gActiveTask).strInboxFolder & lbSource.Items.Item(x).ToString & "]:["
			Next
		End If
		' These three fields take the checkbox Boolean directly, whereas intMove2Error below is
		' set to an explicit 1 or 0.
		gTasks.Item(gActiveTask).intUnreadMailOnly = chkSourceUnreadOnly.Checked
		gTasks.Item(gActiveTask).intAutoDeleteMessage = chkSourceDelete.Checked
		gTasks.Item(gActiveTask).intMarkAsRead = chkSourceMarkRead.Checked
		' Error routing is stored as an explicit 1/0 integer rather than as the raw Checked value.
		If chkMove2Error.Checked = True Then
			gTasks.Item(gActiveTask).intMove2Error = 1
		Else
			gTasks.Item(gActiveTask).intMove2Error = 0
		End If
		' The text boxes are copied verbatim, without trimming or checking, so any readers of
		' these fields must cope with empty or padded text.
		gTasks.Item(gActiveTask).strErrorFolder = txtErrorFolder.Text
		gTasks.Item(gActiveTask).strErrorCategory = txtSourceCategory.Text
		gTasks.Item(gActiveTask).strFilterSenderName = txtFilterSenderName.Text
		gTasks.Item(gActiveTask).strFilterAddress = txtFilterSenderAddress.Text
		gTasks.Item(gActiveTask).strFilterSubject = txtFilterSubject.Text
		gTasks.Item(gActiveTask).strFilterAttachments = txtFilterAttachment.Text
		' The case-sensitivity flag for the sender, address, subject and attachment filters above
		' is taken directly from its checkbox.
		gTasks.Item(gActiveTask).intFiltersCS = chkFiltersCS.Checked
		' Monday starts the string with a plain assignment rather than an append, which discards
		' the previously saved value. Each later day appends one character in the order Monday
		' through Sunday. For example, only Monday and Wednesday checked gives "1010000".
		If chkMonday.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunDays = "1"
		Else
			gTasks.Item(gActiveTask).strValidRunDays = "0"
		End If
		If chkTuesday.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "0"
		End If
		If chkWednesday.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "0"
		End If
		If chkThursday.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "0"
		End If
		If chkFriday.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "0"
		End If
		If chkSaturday.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "0"
		End If
		If chkSunday.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunDays = gTasks.Item(gActiveTask).strValidRunDays & "0"
		End If
		' Hour 00 starts a fresh string, and hours 01 to 23 append in order, so the 0-based
		' character position equals the hour. For example, with only 08 and 17 checked, characters
		' 8 and 17 are "1" and the other 22 are "0".
		If chkVR00.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = "0"
		End If
		If chkVR01.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR02.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR03.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR04.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR05.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR06.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR07.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR08.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR09.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR10.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR11.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR12.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR13.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR14.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR15.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR16.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR17.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR18.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR19.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR20.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR21.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR22.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If
		If chkVR23.Checked = True Then
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "1"
		Else
			gTasks.Item(gActiveTask).strValidRunHours = gTasks.Item(gActiveTask).strValidRunHours & "0"
		End If

		' Export settings are stored even when export is unchecked, so they are kept for later.
		gTasks.Item(gActiveTask).intDoExport = chkExport.Checked
		gTasks.Item(gActiveTask).strOutputDirectory = txtExportOutputdir.Text
		gTasks.Item(gActiveTask).intCreateDirectory = chkExportCreateSubdir.Checked
		gTasks.Item(gActiveTask).intSaveAttachments = chkExportExportAttachments.Checked
		' The combo's 0-based index is shifted to a 1-based export type. The first item stores 1,
		' and no selection (SelectedIndex -1) stores 0.
		gTasks.Item(gActiveTask).intExportType = cmbExportFormat.SelectedIndex + 1
		gTasks.Item(gActiveTask).strExportFilename = txtExportFilename.Text
		gTasks.Item(gActiveTask).intExportNumberFiles = chkExportNumberFiles.Checked
		gTasks.Item(gActiveTask).intExportSaveMetaInfo = chkExportSaveMetainfo.Checked
		gTasks.Item(gActiveTask).strExportMetaInfoFile = txtExportMetainfoFile.Text
		gTasks.Item(gActiveTask).intExportContent = chkExportExportContent.Checked

		gTasks.Item(gActiveTask).intDoCopy = chkCopy.Checked
		' Cleared and rebuilt in the same way as strInboxFolder, producing the same trailing-"]:["
		' format, for example "Archive]:[Backup]:[".
		gTasks.Item(gActiveTask).strCopyFolders = ""
		If lbCopyFolderList.Items.Count > 0 Then
			For x = 0 To lbCopyFolderList.Items.Count - 1
				gTasks.Item(gActiveTask).strCopyFolders = gTasks.Item(gActiveTask).strCopyFolders + lbCopyFolderList.Items.Item(x).ToString & "]:["
			Next
		End If
		' Copy options are saved whether or not copying is enabled.
		gTasks.Item(gActiveTask).intCopyAutoCreate = chkCopyAutoCreate.Checked
		gTasks.Item(gActiveTask).strCopyCategory = txtCopyCategory.Text

		' The recipients text is stored as typed; this code does not split or validate it.
		gTasks.Item(gActiveTask).intDoForward = chkForward.Checked
		gTasks.Item(gActiveTask).strForwardRecipients = txtForwardRecipients.Text

		gTasks.Item(gActiveTask).intDoNotify = chkNotify.Checked
		gTasks.Item(gActiveTask).strNotifyRecipients = txtNotifyRecipients.Text
		gTasks.Item(gActiveTask).strNotifySubject = txtNotifySubject.Text
		' CRLF line breaks are replaced with "]|[" so the message fits on one line. For example,
		' "Hi" + CRLF + "Bye" becomes "Hi]|[Bye". Any reader must reverse this replacement.
		gTasks.Item(gActiveTask).strNotifyMessageText = Replace(txtNotifyMessageText.Text, vbCrLf, "]|[")
		gTasks.Item(gActiveTask).strNotifyAttachment = txtNotifyAttachment.Text
		' Like intMove2Error, this flag is stored as an explicit 1 or 0.
		If chkNotifyFail.Checked = True Then
			gTasks.Item(gActiveTask).intNotifyFailOnError = 1
		Else
			gTasks.Item(gActiveTask).intNotifyFailOnError = 0
		End If

		' The move destination is stored in strOutputFolder, a field name distinct from the
		' export's strOutputDirectory.
		gTasks.Item(gActiveTask).intDoMove = chkMove.Checked
		gTasks.Item(gActiveTask).strOutputFolder = txtMoveDestinationFolder.Text
		gTasks.Item(gActiveTask).intMoveAutoCreate = chkMoveAutoCreate.Checked
		gTasks.Item(gActiveTask).strMoveCategory = txtMoveCategory.Text

		' mark settings as changed
		frmMain.gChanged = True
		' close form (Close before Dispose, as in cmdCancel_Click)
		Me.Close()
		' Dispose runs only on the success path.
		Me.Dispose()

		' Prevents a successful save from falling through into the error handler.
		Exit Sub

' Reached only through On Error GoTo. Err.Description holds the message of the failing statement.
ERR_cmdOk_Click:
		MessageBox.Show("ERROR: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
		' Closes the dialog even after a failure, so the user cannot retry from the same form
		' instance, and the partially written task record is left in place.
		Me.Close()

	End Sub
End Class
End Namespace
