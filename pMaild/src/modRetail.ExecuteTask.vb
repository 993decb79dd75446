' Runs the active task in gTasks over one or more Outlook folders. Each mail or post item that
' passes the age, read-state and regex filters can be exported to disk, copied into split folders,
' forwarded through Outlook or SMTP, handed to ProcesPRIROLOR, announced by a notice, and moved or
' deleted. It is then counted in module counters and the registry. Most of the state lives outside
' the function: gTasks(gActiveTask), gInfo, oNs, oFldr, OutputFldr, oMessage, safeMail and the
' iAddress, iSubject and iSender fields, and SearchFolders and CreateOutlookFolder are relied on
' to fill oFldr and OutputFldr. Each item is wrapped in a Redemption safe item before matching,
' and that wrapper supplies addresses, attachments and saved files for most later steps. A runtime
' error or a failed step jumps to SkipProcess, which either waits for a retry or counts the error,
' may move the current message to an error folder, and otherwise logs off Outlook and waits.
Imports Microsoft.Office.Interop

Partial Module modRetail
    ''' <summary>
    ''' Returns True on a normal finish and on every error exit except the retry wait, which leaves
    ''' through Exit Function and so returns the Boolean default False. The caller can therefore
    ''' tell only "retry pending" apart from everything else, not success from a handled failure.
    ''' </summary>
    Friend Function ExecuteTask() As Boolean

        ' Holds the most recent copy made for a split folder; it is reassigned for each target
        ' folder and cleared at both exits.
        Dim oMsg As Object = Nothing
        Dim sFolders() As String
        Dim lMsg As Integer = 0
        Dim dteMsg As Date
        Dim Body As String
        Dim Header As String = ""
        ' Local, so it restarts at 1 on every call but only grows while the call runs. If
        ' ExportPath gives "C:\out" and the folder with suffix 1 already exists, the next message
        ' tries 2, then 3, until a free name is found, so each exported message gets its own
        ' folder.
        Dim FoldernameAppendix As Integer = 1
        ' Set per item to MODMESSAGE or MODPOSTING and used only as a prefix in log lines; on the
        ' error path it still holds the value from the last item reached.
        Dim OutputStart As String = ""
        ' Wraps the forward created for the Outlook send mode; it is not used on the SMTP path.
        Dim olMsg As Redemption.SafeMailItem

        ' Error handler
        On Error GoTo ErrorHandler

        ' i walks the lines of the re-read text export, and ii walks attachments when the posting
        ' file and the SMTP forward are built.
        Dim i, ii As Integer

        Dim oRegexOpts As System.Text.RegularExpressions.RegexOptions

        ' A set MatchKeyword makes every regex below case-sensitive; otherwise all patterns ignore
        ' case.
        If gTasks(gActiveTask).MatchKeyword Then
            oRegexOpts = System.Text.RegularExpressions.RegexOptions.None
        Else
            oRegexOpts = System.Text.RegularExpressions.RegexOptions.IgnoreCase
        End If


        ' iterate trough dirs
        oFldr = Nothing
        Dim tmpResults() As String

        ' "Inbox" is matched exactly, so only that spelling selects the default inbox; any other
        ' value is treated as a separator-delimited list of folder names.
        If gTasks(gActiveTask).Folder = "Inbox" Then
            oFldr = oNs.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
            ' ReDim with upper bound 1 makes two slots; the second stays empty and is skipped by
            ' the empty-name check in the loop.
            ReDim tmpResults(1)
            tmpResults(0) = oFldr.FolderPath

        Else
            ' For example, "Orders" + separator + "Archive" + separator yields three entries,
            ' "Orders", "Archive" and "", and the trailing empty entry is skipped.
            tmpResults = Split(gTasks(gActiveTask).Folder, PATH_SEPARATOR_OUTLOOK, -1, CompareMethod.Text)
        End If

        If gInfo.Log2Database Then
            ' A failed open turns database logging off in the shared gInfo, so no LogDatabase call
            ' runs for the rest of this call, and no close is attempted at the exits either.
            If Not (dblogDatabase.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb)) Then
                gInfo.Log2Database = False
            End If
        End If

        For j As Integer = 0 To tmpResults.Length - 1 ' loop through the subfolders

            ' Empty entries come from doubled or trailing separators and from the spare inbox
            ' slot; they are skipped without any lookup.
            If tmpResults(j) <> "" Then

                ' set current folder
                gCurrentFolder = tmpResults(j)

' Each handled message that Notify or MoveTo may have moved or deleted sends control back here, so
' the folder is looked up again and its Items are walked from the start; moving, deleting or
' copying items inside a For Each would otherwise change the collection being walked. A pass that
' restarts nothing reaches Exit While, so passes end once no handled message has left the folder.
SkipDir:
                'loop through new mails
                While True

                    oFldr = Nothing
                    If gTasks(gActiveTask).Folder = "Inbox" Then
                        oFldr = oNs.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
                    ElseIf Not SearchFolders(oNs.Folders, gCurrentFolder, False, False) Then
                        GoTo SkipProcess
                    End If

                    '--------------------------------
                    For Each oMessage In oFldr.Items
                        ' Cleared per item so that code reading gOutputFilename never sees the
                        ' name from an earlier message that was not exported.
                        gOutputFilename = Nothing
                        ' Items of any other type, such as meeting requests or reports, are passed
                        ' over without being counted.
                        If (TypeOf oMessage Is Outlook.MailItem) Or (TypeOf oMessage Is Outlook.PostItem) Then

                            Dim MatchFound As Boolean = False

                            With oMessage

                                ' Or and And here evaluate both sides, so UnreadMinimum is parsed
                                ' for every item even when ProcessMaxUnread is off, and a value
                                ' that is not a whole number raises an error into ErrorHandler.
                                ' With the limit on, an item created 30 minutes ago passes when
                                ' UnreadMinimum is "15" but waits when it is "45".
                                If Not gTasks(gActiveTask).ProcessMaxUnread Or (gTasks(gActiveTask).ProcessMaxUnread And DateDiff(DateInterval.Minute, .CreationTime, Date.Now) > Integer.Parse(gTasks(gActiveTask).UnreadMinimum)) Then
                                    ' With ProcessRead on, only items still marked unread go
                                    ' further; with it off, read state is ignored.
                                    If (gTasks(gActiveTask).ProcessRead And .UnRead) Or Not gTasks(gActiveTask).ProcessRead Then

#Region "Load MailItem"

                                        If (TypeOf oMessage Is Outlook.MailItem) Then
                                            ' The Redemption object is created through its class
                                            ' ID, and post items get the post-item class, so
                                            ' attachments, sender and SaveAs all come from this
                                            ' wrapper rather than the plain Outlook item.
                                            Dim ID As New Guid(REDEMPTION32_SAFEMAILITEM_GUID)

                                            safeMail = CType(Activator.CreateInstance(Type.GetTypeFromCLSID(ID)), Redemption.SafeMailItem)
                                        ElseIf (TypeOf oMessage Is Outlook.PostItem) Then
                                            Dim ID As New Guid(REDEMPTION32_SAFEPOSTITEM_GUID)

                                            safeMail = CType(Activator.CreateInstance(Type.GetTypeFromCLSID(ID)), Redemption.SafePostItem)
                                        End If

                                        ' Binding the Outlook item is what ties safeMail to this
                                        ' message; every later safeMail call reads it.
                                        safeMail.Item = CType(oMessage, Object)
#End Region

#Region "Match mail"
                                        ' MatchBody is tested against attachment file names, not
                                        ' message text, and one matching attachment is enough.
                                        ' With a pattern set, a message without attachments never
                                        ' matches; attachments are indexed from 1.
                                        If Not gTasks(gActiveTask).MatchBody = "" Then
                                            For c As Integer = 1 To safeMail.Attachments.Count

                                                If System.Text.RegularExpressions.Regex.Matches(safeMail.Attachments(c).FileName, gTasks(gActiveTask).MatchBody, oRegexOpts).Count > 0 Then
                                                    MatchFound = True
                                                    Exit For
                                                End If

                                            Next
                                        Else
                                            ' No attachment pattern means this test passes,
                                            ' leaving the three header patterns below to decide.
                                            MatchFound = True
                                        End If


                                        ' For mail, iAddress is the To line and iSender the sender
                                        ' address; for posts, both come from the Sender object, as
                                        ' its name and its address.
                                        If (TypeOf oMessage Is Outlook.MailItem) Then
                                            OutputStart = MODMESSAGE
                                            iAddress = safeMail.To
                                            iSubject = .Subject
                                            iSender = safeMail.SenderEmailAddress
                                        ElseIf (TypeOf oMessage Is Outlook.PostItem) Then
                                            OutputStart = MODPOSTING
                                            iAddress = safeMail.Sender.Name
                                            iSubject = .Subject
                                            iSender = safeMail.Sender.Address
                                        End If

                                        ' Each non-empty pattern can only clear MatchFound, so all
                                        ' set filters must pass together. Matches are unanchored:
                                        ' a To pattern "sales" matches "presales@x" too, so a
                                        ' whole-field match needs ^ and $ in the pattern.
                                        If Not gTasks(gActiveTask).MatchTo = "" Then
                                            If System.Text.RegularExpressions.Regex.Matches(iAddress, gTasks(gActiveTask).MatchTo, oRegexOpts).Count = 0 Then MatchFound = False
                                        End If

                                        If Not gTasks(gActiveTask).MatchSubject = "" Then
                                            If System.Text.RegularExpressions.Regex.Matches(iSubject, gTasks(gActiveTask).MatchSubject, oRegexOpts).Count = 0 Then MatchFound = False
                                        End If

                                        If Not gTasks(gActiveTask).MatchSender = "" Then
                                            If System.Text.RegularExpressions.Regex.Matches(iSender, gTasks(gActiveTask).MatchSender, oRegexOpts).Count = 0 Then MatchFound = False
                                        End If



#End Region

                                        ' Everything from here on, including counting and the
                                        ' registry updates, happens only for matched items;
                                        ' unmatched ones are left untouched.
                                        If MatchFound Then

#Region "Match found; logging"

                                            ' Header is handed to ProcesPRIROLOR below; its last
                                            ' line carries the attachment count.
                                            Header = MSGHEAD_VIAMAIL & iSender & NEWLINE
                                            Header &= MSGHEAD_WTO & iAddress & NEWLINE
                                            Header &= MSGHEAD_WSUBJECT & iSubject & NEWLINE

                                            ' Posts carry no date line, so the header has one line
                                            ' fewer for them.
                                            If (TypeOf oMessage Is Outlook.MailItem) Then
                                                Header &= MSGHEAD_WDATE & .CreationTime.ToString & NEWLINE
                                            End If
                                            Header &= MSGHEAD_WRECIPIENT & safeMail.Attachments.Count.ToString

                                            ' The date stored in database rows is the creation
                                            ' time for mail but the processing time for posts.
                                            If TypeOf oMessage Is Outlook.MailItem Then
                                                dteMsg = .CreationTime
                                            Else
                                                dteMsg = Date.Now
                                            End If

                                            ' Verbose logging writes one line per field; otherwise
                                            ' a single summary line is written.
                                            If gInfo.VerboseLogging Then
                                                LogMessage(MSGHEAD_LABEL_READ & gActiveMailbox & " / " & gTasks(gActiveTask).Name & PATH_SEPARATOR_OUTLOOK & gCurrentFolder & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                LogMessage(MSGHEAD_WSENDER & " " & iSender, LOGINFOSTYLE)
                                                LogMessage(MSGHEAD_WTO & " " & iAddress, LOGINFOSTYLE)
                                                LogMessage(MSGHEAD_WSUBJECT & " " & iSubject, LOGINFOSTYLE)
                                                If TypeOf oMessage Is Outlook.MailItem Then
                                                    LogMessage(MSGHEAD_WDATE & " " & .CreationTime.ToString, LOGINFOSTYLE)
                                                End If
                                                LogMessage(MSGHEAD_WRECIPIENT & " " & safeMail.Attachments.Count.ToString, LOGINFOSTYLE)
                                            Else

                                                ' The outer type check admits only mail and post
                                                ' items, so this branch is the one taken here.
                                                If (TypeOf oMessage Is Outlook.MailItem) Or (TypeOf oMessage Is Outlook.PostItem) Then
                                                    LogMessage(MSGHEAD_LABEL_READ & gActiveMailbox & " / " & gTasks(gActiveTask).Name & PATH_SEPARATOR_OUTLOOK & iSender & MSGHEAD_SUBJECT & " " & .Subject & " on " & .CreationTime.ToString & ". ", LOGINFOSTYLE)
                                                Else

                                                    LogMessage(MSGHEAD_LABEL_READ & gActiveMailbox & " / " & gTasks(gActiveTask).Name & PATH_SEPARATOR_OUTLOOK & iSender & MSGHEAD_SUBJECT & " " & .Subject, LOGINFOSTYLE)
                                                End If
                                            End If
#End Region

                                            ' Export handles the body file, attachments, the
                                            ' database row and the optional posting file;
                                            ' splitting, forwarding and later steps run whether or
                                            ' not it is set.
                                            If gTasks(gActiveTask).Export Then

                                                ' Some basic pre-parsing
                                                Dim cOutputFoldername As String

                                                ' CommandInterpreter is applied again for each
                                                ' candidate name, so the base path is re-evaluated
                                                ' on every attempt.
                                                If gTasks(gActiveTask).UniqueFoldername Then
                                                    cOutputFoldername = CommandInterpreter(gTasks(gActiveTask).ExportPath) & FOLDERNAME_SEPARATOR & FoldernameAppendix.ToString
                                                    While IO.Directory.Exists(cOutputFoldername)
                                                        FoldernameAppendix += 1 ' we always increment
                                                        cOutputFoldername = CommandInterpreter(gTasks(gActiveTask).ExportPath) & FOLDERNAME_SEPARATOR & FoldernameAppendix.ToString
                                                    End While
                                                Else
                                                    cOutputFoldername = CommandInterpreter(gTasks(gActiveTask).ExportPath)
                                                End If

                                                ' The path is validated before the existence check,
                                                ' so the folder that is created is the validated
                                                ' one, not the raw interpreted text.
                                                cOutputFoldername = ValidatePath(cOutputFoldername)

                                                If Not IO.Directory.Exists(cOutputFoldername) Then
                                                    IO.Directory.CreateDirectory(cOutputFoldername)
                                                    If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_DIRECTORY_CREATED & " " & cOutputFoldername & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                End If
                                                ' Stored without the trailing backslash, which is
                                                ' appended only to the local copy used to build file
                                                ' paths.
                                                gOutputFoldername = cOutputFoldername

                                                If Right(cOutputFoldername, 1) <> BACKSLASH Then
                                                    cOutputFoldername &= BACKSLASH
                                                End If

                                                Dim cOutputFilename As String

                                                ' The default name is used as is, while a configured
                                                ' name goes through CommandInterpreter and then
                                                ' ValidateFilename.
                                                If gTasks(gActiveTask).Filename = "" Then
                                                    cOutputFilename = DEFAULT_MESSAGENAME
                                                Else
                                                    cOutputFilename = ValidateFilename(CommandInterpreter(gTasks(gActiveTask).Filename))
                                                End If


                                                ' gMessageCounter is shared beyond this call and is
                                                ' raised before the first check. With base "msg" and
                                                ' counter 4, the first try is msg5 plus extension;
                                                ' if that file exists, msg6 is tried, and so on.
                                                If gTasks(gActiveTask).UniqueFilename Then
                                                    gMessageCounter += 1
                                                    While (IO.File.Exists(cOutputFoldername & cOutputFilename & gMessageCounter.ToString & EXT_SEPARATOR & gExportEXT(gTasks(gActiveTask).Filetype)))
                                                        gMessageCounter += 1
                                                    End While

                                                    cOutputFilename &= gMessageCounter.ToString
                                                End If

                                                ' The extension comes from gExportEXT indexed by
                                                ' Filetype, and the separator is added even when no
                                                ' counter was appended.
                                                cOutputFilename &= EXT_SEPARATOR & gExportEXT(gTasks(gActiveTask).Filetype)

                                                gOutputFilename = cOutputFilename


                                                ' With BodyExport off, the message itself is not
                                                ' saved, but attachments and the posting file can
                                                ' still be written.
                                                If gTasks(gActiveTask).BodyExport Then

                                                    ' Filetype 1 to 5 select text, MSG, HTML, template
                                                    ' and RTF; any other value matches no case, so no
                                                    ' body file is written.
                                                    Select Case gTasks(gActiveTask).Filetype
                                                        Case 1
                                                            If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_EXPORT & OutputStart & MSGTEXT_EXPORT_TEXT & cOutputFoldername & cOutputFilename & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                            ' The text export is written by Redemption and then
                                                            ' read back and rewritten in place, so both steps
                                                            ' use the same path and the system default encoding.
                                                            safeMail.SaveAs(cOutputFoldername & cOutputFilename, Redemption.rdoSaveAsType.olTXT)

                                                            ' read text
                                                            Using fsReader As New IO.StreamReader(cOutputFoldername & cOutputFilename, System.Text.Encoding.Default)
                                                                Body = fsReader.ReadToEnd()
                                                                fsReader.Close()
                                                            End Using

                                                            ' write temp
                                                            Using fsWriter As New IO.StreamWriter(cOutputFoldername & cOutputFilename, False, System.Text.Encoding.Default)
                                                                ' The loop starts at index 1, so the first line of
                                                                ' the saved text is dropped and this header takes
                                                                ' its place. Saved lines "A", "B", "C" become the
                                                                ' header, "B", "C".
                                                                fsWriter.WriteLine(FROMBODY_HEADER_IDENTIFIER & iSender & " on " & iAddress & ". ")

                                                                ' loop through lines
                                                                For i = 1 To Split(Body, NEWLINE, -1, CompareMethod.Text).Length - 1
                                                                    fsWriter.WriteLine(Split(Body, NEWLINE, -1, CompareMethod.Text)(i))
                                                                Next
                                                                fsWriter.Close()
                                                            End Using
                                                        Case 2
                                                            If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_EXPORT & OutputStart & MSGTEXT_EXPORT_MSG & cOutputFoldername & cOutputFilename & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                            safeMail.SaveAs(cOutputFoldername & cOutputFilename, Redemption.rdoSaveAsType.olMSG)
                                                        Case 3
                                                            If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_EXPORT & OutputStart & MSGTEXT_EXPORT_HTML & cOutputFoldername & cOutputFilename & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                            safeMail.SaveAs(cOutputFoldername & cOutputFilename, Redemption.rdoSaveAsType.olHTML)
                                                        Case 4
                                                            If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_EXPORT & OutputStart & MSGTEXT_EXPORT_TEMPLATE & cOutputFoldername & cOutputFilename & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                            safeMail.SaveAs(cOutputFoldername & cOutputFilename, Redemption.rdoSaveAsType.olTemplate)
                                                        Case 5
                                                            If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_EXPORT & OutputStart & MSGTEXT_EXPORT_RICHTEXT & cOutputFoldername & cOutputFilename & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                            safeMail.SaveAs(cOutputFoldername & cOutputFilename, Redemption.rdoSaveAsType.olRTF)
                                                    End Select

                                                    ' This line is written after the Select whatever
                                                    ' Filetype was, once BodyExport is on.
                                                    If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_INFO & OutputStart & MSGTEXT_SAVED, LOGINFOSTYLE)
                                                End If

                                                ' Receives the folder with its trailing backslash,
                                                ' and runs for every exported message whether or not
                                                ' the body was saved.
                                                ExportAttachments(cOutputFoldername)

                                                If gInfo.Log2Database Then
                                                    ' Only this row records the Filetype; the split,
                                                    ' forward, move and delete rows pass 0.
                                                    LogDatabase(ACTION_EXPORT, iSender, iAddress, .Subject, safeMail.Attachments.Count, CInt(gTasks(gActiveTask).Filetype), dteMsg)
                                                End If

                                                ' The posting file lists sender, recipient, subject
                                                ' and attachment names for another process to read.
                                                If gTasks(gActiveTask).CreatePosting Then
                                                    ' CREATE SECONDARY FILE

                                                    If gInfo.VerboseLogging Then
                                                        LogMessage(MSGHEAD_LABEL_SECFILE_CREATED & " " & ValidatePath(CommandInterpreter(gTasks(gActiveTask).PostingPath)) & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                    End If

                                                    ' Opened with append False, so each exported message
                                                    ' overwrites the previous posting file unless
                                                    ' PostingPath interprets to a new name each time.
                                                    Using eAppRec As New IO.StreamWriter(ValidatePath(CommandInterpreter(gTasks(gActiveTask).PostingPath)), False, System.Text.Encoding.Default)
                                                        eAppRec.WriteLine(FROMINTERNAL_HEADER_IDENTIFIER & iSender)
                                                        eAppRec.WriteLine(TOINTERNAL_HEADER_IDENTIFIER & iAddress)
                                                        eAppRec.WriteLine(SECIFCONTENT_HEADER_IDENTIFIER_MSG & .Subject)
                                                        eAppRec.WriteLine(SECIFCONTENT_HEADER_IDENTIFIER_ATT & safeMail.Attachments.Count.ToString)

                                                        ' Attachments are numbered from 1, matching the
                                                        ' Redemption collection index, so the count line and
                                                        ' the last index agree.
                                                        For ii = 1 To safeMail.Attachments.Count
                                                            eAppRec.WriteLine(ATTACHMENTINDEX & ii.ToString & MSGTEXT_MATCH & safeMail.Attachments(ii).FileName)
                                                        Next

                                                        eAppRec.Close()
                                                    End Using
                                                End If

                                            End If


                                            ' Each listed folder receives its own copy of the
                                            ' message; the original stays where it is for the
                                            ' later steps.
                                            If gTasks(gActiveTask).SplitAttachemnts Then

                                                ' Uses the same separator as the source folder list,
                                                ' so "A" + separator + "B" sends one copy to A and
                                                ' one to B.
                                                sFolders = Split(gTasks(gActiveTask).SplitFolders, PATH_SEPARATOR_OUTLOOK, -1, CompareMethod.Text)

                                                For x As Integer = 0 To sFolders.Length - 1
                                                    If sFolders(x) <> "" Then
                                                        If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_SPLIT & OutputStart & MSGTEXT_TARGET & sFolders(x) & MSGTEXT_ENDINFO, LOGINFOSTYLE)

                                                        OutputFldr = Nothing

                                                        ' A False return stops the whole task through
                                                        ' SkipProcess. A True return with OutputFldr still
                                                        ' Nothing means the folder was not found, which is
                                                        ' handled next.
                                                        If Not SearchFolders(oNs.Folders, sFolders(x), True, True) Then
                                                            LogMessage(MSGTEXT_NOINPUTFOLDER, LOGALERTSTYLE)
                                                            GoTo SkipProcess
                                                        End If

                                                        If OutputFldr Is Nothing Then
                                                            If gTasks(gActiveTask).AutoCreate Then
                                                                ' Moving into OutputFldr afterwards relies on
                                                                ' CreateOutlookFolder leaving the new folder there.
                                                                If Not CreateOutlookFolder(sFolders(x)) Then
                                                                    LogMessage(MSGHEAD_LABEL_FOLDERERROR & " " & sFolders(x) & MSGTEXT_ENDLINE, LOGALERTSTYLE)
                                                                    GoTo SkipProcess
                                                                End If
                                                            Else
                                                                LogMessage(MSGHEAD_LABEL_SAVEERROR & MSGTEXT_NOOUTPUTFOLDER & " " & sFolders(x) & " for " & OutputStart & MSGTEXT_ABORTSAVE, LOGALERTSTYLE)
                                                                GoTo SkipProcess
                                                            End If
                                                        End If

                                                        ' The copy is created first and only then moved, so
                                                        ' category and read state are set on the copy, and
                                                        ' the original keeps its own state.
                                                        oMsg = .Copy()

                                                        If gTasks(gActiveTask).MarkAsUnread Then
                                                            oMsg.UnRead = False

                                                            If gInfo.VerboseLogging Then
                                                                LogMessage(MSGHEAD_LABEL_COPY & OutputStart & MSGTEXT_OMARKEDREAD, LOGINFOSTYLE)
                                                            End If
                                                        End If

                                                        If Not gTasks(gActiveTask).AddCategory = "" Then
                                                            ' Assigning Categories replaces the whole category
                                                            ' string instead of adding to it, and Save stores
                                                            ' the change before the move.
                                                            oMsg.Categories = gTasks(gActiveTask).AddCategory
                                                            oMsg.Save()
                                                            If gInfo.VerboseLogging Then
                                                                LogMessage(MSGHEAD_LABEL_CATADDED & " " & gTasks(gActiveTask).AddCategory & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                                                            End If

                                                        End If

                                                        oMsg.Move(OutputFldr)

                                                        If gInfo.VerboseLogging Then
                                                            LogMessage(MSGHEAD_LABEL_INFO & OutputStart & MSGTEXT_OCOPIESAVED, LOGINFOSTYLE)
                                                        End If

                                                        If gInfo.Log2Database Then
                                                            ' Logged once per target folder, so two split
                                                            ' folders give two rows.
                                                            LogDatabase(ACTION_SPLIT, iSender, iAddress, .Subject, safeMail.Attachments.Count, 0, dteMsg)
                                                        End If


                                                    End If
                                                Next
                                            End If

                                            ' Forward works on a new forward item built from this
                                            ' message and leaves the original in place.
                                            If gTasks(gActiveTask).Forward Then

                                                Dim ID As New Guid(REDEMPTION32_SAFEMAILITEM_GUID)

                                                olMsg = CType(Activator.CreateInstance(Type.GetTypeFromCLSID(ID)), Redemption.SafeMailItem)
                                                ' The forward from the Outlook item is wrapped in a
                                                ' new SafeMailItem so recipients and Send go through
                                                ' Redemption.
                                                olMsg.Item = CType(.Forward(), Object)

                                                ' The SENDMODE_MIH action sends through Outlook; any
                                                ' other action value takes the SMTP path below.
                                                If gTasks(gActiveTask).Action = SENDMODE_MIH Then
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage(MSGHEAD_LABEL_FORWARD & OutputStart & MSGTEXT_TARGET & CommandInterpreter(gTasks(gActiveTask).Recipient) & MSGTEXT_VIAMIH, LOGINFOSTYLE)
                                                    End If


                                                    Dim bOK As Boolean = False

                                                    Dim cMyString As String = CommandInterpreter(gTasks(gActiveTask).Recipient)
                                                    Dim cMyChars() As Char = {CType(";", Char)}
                                                    ' Recipient is split on ";" and empty parts are
                                                    ' skipped, so "a@x;;b@y;" adds two recipients and
                                                    ' sets bOK.
                                                    Dim cMyRecipients() As String = cMyString.Split(cMyChars)

                                                    For x As Integer = 0 To cMyRecipients.Length - 1
                                                        If Not cMyRecipients(x) = "" Then
                                                            olMsg.Recipients.Add(cMyRecipients(x))
                                                            bOK = True
                                                        End If
                                                    Next

                                                    ' Without at least one non-empty recipient, nothing
                                                    ' is sent and the task goes to the error path.
                                                    If bOK Then


                                                        ' Send, then DeliverNow, then a sync; if the sync
                                                        ' reports failure, the error path runs even though
                                                        ' Send has already been called.
                                                        olMsg.Send()

                                                        ' DELIVER NOW
                                                        Utils.DeliverNow(1, 0)

                                                        Dim oSync As New OutlookSync
                                                        If Not oSync.DoSync() Then
                                                            LogMessage(MSGHEAD_LABEL_SENDERROR & OutputStart & MSGTEXT_MIHERROR, LOGALERTSTYLE)

                                                            GoTo SkipProcess
                                                        End If

                                                        If gInfo.VerboseLogging Then
                                                            LogMessage(MSGHEAD_LABEL_INFO & OutputStart & MSGTEXT_MIHSENT, LOGINFOSTYLE)
                                                        End If

                                                        If gInfo.Log2Database Then
                                                            LogDatabase(ACTION_FW_MIH, iSender, iAddress, .Subject, safeMail.Attachments.Count, 0, dteMsg)
                                                        End If

                                                        oSync = Nothing

                                                    Else
                                                        LogMessage(MSGHEAD_LABEL_BREAK & " " & OutputStart & MSGTEXT_NOMIHRECIPIENTS, LOGALERTSTYLE)

                                                        GoTo SkipProcess
                                                    End If

                                                Else

                                                    If gInfo.VerboseLogging Then
                                                        LogMessage(MSGHEAD_LABEL_FORWARD & OutputStart & MSGTEXT_TARGET & CommandInterpreter(gTasks(gActiveTask).Recipient) & MSGTEXT_VIASMTP, LOGINFOSTYLE)
                                                    End If

                                                    ' VIAMAIL


                                                    Dim cTempDir As String

                                                    ' GetTempFileName creates an empty file and returns
                                                    ' its path; the text export then overwrites it and
                                                    ' serves as the SMTP body.
                                                    cTempDir = IO.Path.GetTempFileName

                                                    safeMail.SaveAs(cTempDir, Redemption.rdoSaveAsType.olTXT)

                                                    Dim ConvertedAttachments As New Collection

                                                    ' Each attachment is saved under its own file name
                                                    ' in the temp folder, and the paths are collected so
                                                    ' they can be sent and later deleted.
                                                    For ii = 1 To safeMail.Attachments.Count
                                                        Dim cAttachmentPath As String = IO.Path.GetTempPath & IO.Path.GetFileName(safeMail.Attachments(ii).FileName)
                                                        safeMail.Attachments(ii).SaveAsFile(cAttachmentPath)
                                                        ConvertedAttachments.Add(cAttachmentPath)
                                                    Next

                                                    ' The body is read back with the system default
                                                    ' encoding, and server, sender and recipient pass
                                                    ' through CommandInterpreter on each use.
                                                    If SendMessageSMTP(CommandInterpreter(gTasks(gActiveTask).SMTPserver), CommandInterpreter(gTasks(gActiveTask).SMTPSenderaddress), CommandInterpreter(gTasks(gActiveTask).Recipient), .Subject, IO.File.ReadAllText(cTempDir, System.Text.Encoding.Default), ConvertedAttachments) Then

                                                        If gInfo.VerboseLogging Then
                                                            LogMessage(MSGHEAD_LABEL_INFO & OutputStart & MSGTEXT_MIHSENT, LOGINFOSTYLE)
                                                        End If

                                                        If gInfo.Log2Database Then
                                                            ' For SMTP forwards, the row's sender and address
                                                            ' columns carry the SMTP server and the sender
                                                            ' address, not the message's own addresses.
                                                            LogDatabase(ACTION_FW_MIH, CommandInterpreter(gTasks(gActiveTask).SMTPserver), CommandInterpreter(gTasks(gActiveTask).SMTPSenderaddress), .Subject, safeMail.Attachments.Count, 0, dteMsg)
                                                        End If

                                                    Else
                                                        LogMessage(MSGHEAD_LABEL_SENDERROR & OutputStart & MSGTEXT_MIHERROR, LOGALERTSTYLE)

                                                        ' Temp files are removed on both outcomes: here
                                                        ' before leaving for the error path, and below after
                                                        ' a successful send.
                                                        If IO.File.Exists(cTempDir) Then IO.File.Delete(cTempDir)
                                                        For Each sFile As String In ConvertedAttachments
                                                            If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
                                                        Next
                                                        GoTo SkipProcess

                                                    End If

                                                    If IO.File.Exists(cTempDir) Then IO.File.Delete(cTempDir)
                                                    For Each sFile As String In ConvertedAttachments
                                                        If IO.File.Exists(sFile) Then IO.File.Delete(sFile)
                                                    Next


                                                End If
                                            End If

                                            ' Runs only when both the global bPRIROLOR switch and
                                            ' the task's own flag are on; LogError and
                                            ' LogProcessed, compared with 1, choose which outcome
                                            ' sends a notice.
                                            If bPRIROLOR Then

                                                If gTasks(gActiveTask).bPRIROLOR Then

                                                    ' Receives the Header built at the match step;
                                                    ' whether its outcome is reported depends on the
                                                    ' task's LogError or LogProcessed flag.
                                                    If Not ProcesPRIROLOR(Header) Then
                                                        If gTasks(gActiveTask).LogError = 1 Then
                                                            ICTVnotifyError(CStr(MSGHEAD_LABEL_READ & iSubject & MSGTEXT_ENDLINE))

                                                        End If
                                                    Else
                                                        If gTasks(gActiveTask).LogProcessed = 1 Then
                                                            ICTVnotifySucces(CStr(MSGHEAD_LABEL_READ & iSubject & MSGTEXT_ENDLINE))

                                                        End If
                                                    End If
                                                End If
                                            End If

                                            If gTasks(gActiveTask).Notify Then
                                                If gInfo.VerboseLogging Then LogMessage(MSGTEXT_TRANSLATIONADDRESS & gTasks(gActiveTask).TranslationAddress & MSGTEXT_VIA & gTasks(gActiveTask).Action & MSGTEXT_ENDINFO, LOGINFOSTYLE)

                                                ' NotifyCc is added as one entry without splitting;
                                                ' an empty value leaves the collection empty.
                                                Dim forwardTo As New Collection

                                                If Not gTasks(gActiveTask).NotifyCc = "" Then
                                                    forwardTo.Add(gTasks(gActiveTask).NotifyCc)
                                                End If

                                                ' The same action value that chose the forward path
                                                ' chooses Outlook or SMTP for the notice.
                                                If gTasks(gActiveTask).Action = SENDMODE_MIH Then

                                                    If Not SendMessage(CommandInterpreter(gTasks(gActiveTask).TranslationAddress), CommandInterpreter(gTasks(gActiveTask).Subject), CommandInterpreter(gTasks(gActiveTask).Body), forwardTo, True) Then
                                                        ' Only StopOnError = 1 stops the task on a failed
                                                        ' notice; otherwise processing goes on to MoveTo as
                                                        ' if the notice had been sent.
                                                        If gTasks(gActiveTask).StopOnError = 1 Then
                                                            GoTo SkipProcess
                                                        End If
                                                    Else
                                                        If gInfo.VerboseLogging Then
                                                            LogMessage(MSGTEXT_NOTIFYSENT, LOGINFOSTYLE)
                                                        End If
                                                    End If

                                                Else

                                                    If Not SendMessageSMTP(CommandInterpreter(gTasks(gActiveTask).SMTPserver), CommandInterpreter(gTasks(gActiveTask).SMTPSenderaddress), CommandInterpreter(gTasks(gActiveTask).TranslationAddress), CommandInterpreter(gTasks(gActiveTask).Subject), CommandInterpreter(gTasks(gActiveTask).Body), forwardTo) Then
                                                        If gTasks(gActiveTask).StopOnError = 1 Then
                                                            GoTo SkipProcess
                                                        End If
                                                    Else
                                                        If gInfo.VerboseLogging Then
                                                            LogMessage(MSGTEXT_NOTIFYSENTSMTP, LOGINFOSTYLE)
                                                        End If
                                                    End If
                                                End If

                                            End If

                                            ' Moving uses the same lookup, auto-create and
                                            ' category rules as the split copies, but on the
                                            ' original item.
                                            If gTasks(gActiveTask).MoveTo Then
                                                If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_MOVE & " " & OutputStart & MSGTEXT_TARGET & gTasks(gActiveTask).MoveFolder & MSGTEXT_ENDINFO, LOGINFOSTYLE)

                                                OutputFldr = Nothing

                                                ' A False return aborts to the error path;
                                                ' OutputFldr left at Nothing means the folder was
                                                ' not found.
                                                If Not SearchFolders(oNs.Folders, gTasks(gActiveTask).MoveFolder, True, True) Then
                                                    LogMessage(MSGTEXT_NOINPUTFOLDER, LOGALERTSTYLE)
                                                    GoTo SkipProcess
                                                End If

                                                If OutputFldr Is Nothing Then
                                                    If gTasks(gActiveTask).AutoCreate Then
                                                        If Not CreateOutlookFolder(gTasks(gActiveTask).MoveFolder) Then
                                                            LogMessage(MSGHEAD_LABEL_FOLDERERROR & " " & gTasks(gActiveTask).MoveFolder & MSGTEXT_ENDLINE, LOGALERTSTYLE)
                                                            GoTo SkipProcess
                                                        End If
                                                    Else
                                                        LogMessage(MSGHEAD_LABEL_SAVEERROR & MSGTEXT_NOOUTPUTFOLDER & " " & gTasks(gActiveTask).MoveFolder & " for " & OutputStart & MSGTEXT_BROKENOUTPUT, LOGALERTSTYLE)
                                                        GoTo SkipProcess
                                                    End If
                                                End If

                                                ' Here the original item's UnRead is set to False
                                                ' before the move, so it arrives in the target
                                                ' folder marked read.
                                                If gTasks(gActiveTask).MarkAsUnread Then
                                                    .UnRead = False

                                                    If gInfo.VerboseLogging Then
                                                        LogMessage(MSGHEAD_LABEL_MARK & OutputStart & MSGTEXT_OMARKEDREAD, LOGINFOSTYLE)
                                                    End If

                                                End If
                                                If Not gTasks(gActiveTask).AddCategory = "" Then
                                                    .Categories = gTasks(gActiveTask).AddCategory
                                                    .Save()
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage(CStr(MSGHEAD_LABEL_CATADDED & " " & gTasks(gActiveTask).AddCategory & MSGTEXT_ENDLINE), LOGINFOSTYLE)
                                                    End If
                                                End If

                                                ' The subject is read before Move so the database
                                                ' row still has it after the item has left the
                                                ' folder.
                                                Dim strMsgSubject As String = .Subject
                                                .Move(OutputFldr)

                                                If gInfo.VerboseLogging Then
                                                    LogMessage(MSGHEAD_LABEL_INFO & OutputStart & MSGTEXT_MOVED, LOGINFOSTYLE)
                                                End If
                                                If gInfo.Log2Database Then
                                                    LogDatabase(ACTION_MOVE, iSender, iAddress, strMsgSubject, safeMail.Attachments.Count, 0, dteMsg)
                                                End If

                                            End If

                                            ' With neither Notify nor MoveTo, the message stays in
                                            ' its folder, optionally marked read, and the For Each
                                            ' goes on to the next item.
                                            If Not gTasks(gActiveTask).Notify And Not gTasks(gActiveTask).MoveTo Then
                                                If gTasks(gActiveTask).MarkAsUnread Then
                                                    .UnRead = False

                                                    If gInfo.VerboseLogging Then
                                                        LogMessage(MSGHEAD_LABEL_MARK & OutputStart & MSGTEXT_OMARKEDREAD, LOGINFOSTYLE)
                                                    End If
                                                End If
                                            End If

                                            ' With Notify on and MoveTo off, the message is
                                            ' deleted once the notice step has finished, after
                                            ' being logged under the no-match label and
                                            ' ACTION_NOMATCH.
                                            If gTasks(gActiveTask).Notify And Not gTasks(gActiveTask).MoveTo Then
                                                If gTasks(gActiveTask).MarkAsUnread Then
                                                    .UnRead = False

                                                    If gInfo.VerboseLogging Then
                                                        LogMessage(MSGHEAD_LABEL_MARK & OutputStart & MSGTEXT_OMARKEDREAD, LOGINFOSTYLE)
                                                    End If
                                                End If

                                                If gInfo.VerboseLogging Then LogMessage(MSGHEAD_LABEL_NOMATCH & OutputStart & "", LOGINFOSTYLE)

                                                If gInfo.Log2Database Then
                                                    LogDatabase(ACTION_NOMATCH, iSender, iAddress, .Subject, safeMail.Attachments.Count, 0, dteMsg)
                                                End If

                                                ' Deletion happens even when the notice failed,
                                                ' provided StopOnError was not 1.
                                                .Delete()
                                            End If

                                            ' Counted only for matched items that got this far
                                            ' without jumping to the error path.
                                            gProcessedMessages += 1
                                            gTotalProcessedMessages += 1
                                            UpdateStats()

                                            ' UPDATE REGISTRY
                                            gTasks(gActiveTask).ProcessCount += 1

                                            ' The per-task count is stored under a key built from
                                            ' the mailbox and task names, so renaming either
                                            ' starts a new entry.
                                            My.Computer.Registry.SetValue(CRKEY_USER_CONFIG & gInfo.Company & BACKSLASH & gInfo.ProductNameShort & CRKEY_USER_STATS & gActiveMailbox & MSGTEXT_MATCH & gTasks(gActiveTask).Name, CRKEY_USER_TASKCOUNT, gTasks(gActiveTask).ProcessCount.ToString)
                                            ' The stored counter is converted to Integer before
                                            ' adding 1.
                                            My.Computer.Registry.SetValue(CRKEY_USER_CONFIG & gInfo.Company & BACKSLASH & gInfo.ProductNameShort & CRKEY_USER_COUNTERS, CRKEY_USER_PROCESSED & gActiveMailbox & MSGTEXT_MATCH & gTasks(gActiveTask).Name, CType(CType(My.Computer.Registry.GetValue(CRKEY_USER_CONFIG & gInfo.Company & BACKSLASH & gInfo.ProductNameShort & CRKEY_USER_COUNTERS, CRKEY_USER_PROCESSED & gActiveMailbox & MSGTEXT_MATCH & gTasks(gActiveTask).Name, CRKEY_VALUE_DEFAULT), Integer) + 1, String))

                                            ' Reached only after both registry writes succeed; an
                                            ' error in either goes to ErrorHandler instead.
                                            If gInfo.VerboseLogging Then LogMessage("Registry entries updated", LOGINFOSTYLE)

                                            ' Restarts the folder scan instead of continuing the
                                            ' For Each when this message may just have been
                                            ' moved or deleted.
                                            If gTasks(gActiveTask).Notify Or gTasks(gActiveTask).MoveTo Then GoTo SkipDir

                                        End If

                                    End If
                                End If

                            End With

                            ' Lets the window handle pending events between items; gRunning is
                            ' checked right after, so a stop takes effect once the current item is
                            ' done.
                            System.Windows.Forms.Application.DoEvents()
                            ' Force quit now
                            If Not (gRunning) Then Exit For

                        End If

                    Next

                    ' Reached only when the For Each ends without a GoTo SkipDir restart.
                    Exit While
                End While
            End If

            ' Stops before the next source folder when gRunning was cleared during the item loop.
            If Not (gRunning) Then Exit For
        Next

        ' The database is closed at this exit, on the retry wait and at JumpErrorMove below.
        If gInfo.Log2Database Then
            dblogDatabase.Close()
        End If

        ' References to the last copy and forward are cleared before the normal return.
        olMsg = Nothing
        oMsg = Nothing

        Return True

' Reached from any runtime error while On Error GoTo is active; it logs the description, then
' falls into SkipProcess.
ErrorHandler:

        ' error handler

        LogMessage(MSGHEAD_LABEL_ERROR & " " & Err.Description, LOGALERTSTYLE)
        ' Clears the error so the retry and error-move steps below do not see it.
        Err.Clear()

' Failed steps jump straight here, so they reach the retry logic without the ErrorHandler log
' line.
SkipProcess:

        ' CHECK RETRY IN MAIN CODE
        On Error Resume Next

        ' Set only after a successful move to the error folder; it decides between an early return
        ' and the logoff wait.
        Dim bProceed As Boolean

        ' The retry counter rises only when the registry retry flag equals
        ' CRKEY_VALUE_RETRYENABLED; with it unset, the default value is compared instead.
        If My.Computer.Registry.GetValue(CRKEY_USER_CONFIG & gInfo.Company & BACKSLASH & gInfo.ProductNameShort, CRKEY_USER_RETRY, CRKEY_VALUE_DEFAULT) = CRKEY_VALUE_RETRYENABLED Then
            ' Retry enabled

            gRetry += 1

            ' gRetry is not reset here, so it counts failures across calls. With a retry count of
            ' 3, the first three failures wait 60 seconds and return, and the fourth logs a
            ' restart.
            If gRetry <= CShort(My.Computer.Registry.GetValue(CRKEY_USER_CONFIG & gInfo.Company & BACKSLASH & gInfo.ProductNameShort, CRKEY_USER_RETRYCOUNT, CRKEY_VALUE_MAXRETRYCOUNT)) Then
                LogMessage(MSGTEXT_ERRORCRASH & gRetry.ToString & "/" & My.Computer.Registry.GetValue(CRKEY_USER_CONFIG & gInfo.Company & BACKSLASH & gInfo.ProductNameShort, CRKEY_USER_RETRYCOUNT, CRKEY_VALUE_MAXRETRYCOUNT) & MSGTEXT_DELAY, LOGINFOSTYLE)
                System.Threading.Thread.Sleep(60000)

                If gInfo.Log2Database Then
                    dblogDatabase.Close()
                End If

                ' This exit skips the error count and the error-folder move and returns False.
                Exit Function
            End If

            LogMessage(MSGTEXT_RESTART, LOGINFOSTYLE)
            LogMessage(MSGTEXT_RESTARTING, LOGINFOSTYLE)

            ' The runner is started with MSG_WAITONERR, and this call then goes on to the
            ' error-folder move below.
            Process.Start(System.Windows.Forms.Application.StartupPath & "\pMailRun.exe", MSG_WAITONERR)

        End If

        bProceed = False

        ' The error folder is used only when the task's bPRIROLOR equals 1 and MoveError is not
        ' empty.
        If gTasks(gActiveTask).bPRIROLOR = 1 Then

            If Not gTasks(gActiveTask).MoveError = "" Then

                OutputFldr = Nothing

                ' Same lookup rule as the move step: False gives up the error move, and OutputFldr
                ' at Nothing means the folder must be created.
                If Not SearchFolders(oNs.Folders, gTasks(gActiveTask).MoveError, True, True) Then
                    LogMessage(MSGTEXT_NOINPUTFOLDER, LOGALERTSTYLE)
                    GoTo JumpErrorMove
                End If

                If OutputFldr Is Nothing Then
                    If Not CreateOutlookFolder(gTasks(gActiveTask).MoveError) Then
                        LogMessage(MSGHEAD_LABEL_ERRFOLDERERROR & gTasks(gActiveTask).MoveError & MSGTEXT_ENDLINE, LOGALERTSTYLE)
                        GoTo JumpErrorMove
                    End If
                End If

                ' The category is applied to the failed message itself before it is moved.
                If Not gTasks(gActiveTask).AddCategory = "" Then
                    oMessage.Categories = gTasks(gActiveTask).AddCategory
                    oMessage.Save()
                    If gInfo.VerboseLogging Then
                        LogMessage(MSGHEAD_LABEL_CATADDED & " " & gTasks(gActiveTask).AddCategory & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                    End If
                End If

                ' oMessage is whatever item the For Each last reached. Under On Error Resume Next
                ' a failed move does not stop execution, so bProceed is still set to True.
                oMessage.Move(OutputFldr)

                If gInfo.VerboseLogging Then
                    LogMessage(MSGHEAD_LABEL_INFO & OutputStart & MSGTEXT_MOVEDERROR & gTasks(gActiveTask).MoveError & MSGTEXT_ENDLINE, LOGINFOSTYLE)
                End If

                bProceed = True

            End If

        End If
JumpErrorMove:

        If gInfo.Log2Database Then
            dblogDatabase.Close()
        End If

        olMsg = Nothing
        oMsg = Nothing

        ' Raised on every exit from the error path except the retry wait, and written to the
        ' registry under the mailbox and task key.
        gTasks(gActiveTask).ErrorCount += 1
        My.Computer.Registry.SetValue(CRKEY_USER_CONFIG & gInfo.Company & BACKSLASH & gInfo.ProductNameShort & CRKEY_USER_STATS & gActiveMailbox & MSGTEXT_MATCH & gTasks(gActiveTask).Name, CRKEY_USER_ERRORCOUNT, gTasks(gActiveTask).ErrorCount.ToString)

        ' After a successful error move, the call returns at once, without logging off Outlook.
        If bProceed Then
            Return True
        End If

        'do not quit / loop as nothing will change.
        System.Threading.Thread.Sleep(1000)

        ' Without an error move, the same message would fail again, so Outlook is logged off and
        ' the call waits a minute before returning.
        OutlookLogoff(True)

        LogMessage(MSGTEXT_LOGOFF, LOGINFOSTYLE)
        System.Threading.Thread.Sleep(60000)

        ' Returns True even after the logoff.
        Return True

    End Function

End Module
