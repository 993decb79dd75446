' Holds the program's shared configuration state and fills it from the configuration database.
' ConfigurationLoad first calls CheckUpdateDatabase, which adds columns and tables that an older
' database lacks. It then loads gInfo from the first row of the location table, rebuilds
' gMailboxes from the mailbox table, and rebuilds gTasks from the task table together with each
' task's own options table. CheckUpdateDatabase copies each table's columns into a DataSet and
' asks CheckCol whether a column exists before it issues ALTER TABLE. Set bICTV before loading,
' because it decides which extra task columns are added and which are read.
Namespace Configuration_Manager
Module modCommon
    ''' <summary>
    ''' Settings object that ConfigurationLoad fills, and also the source of the database path,
    ''' table names and log file that the rest of this module uses.
    ''' </summary>
    Friend gInfo As New ProductInfo
	''' <summary>
	''' VB Collection objects, so items are 1-based; ConfigurationLoad clears and refills both
	''' whenever it opens the database, so a reload replaces entries rather than adding to them.
	''' </summary>
	Friend gMailboxes As New Collection
	Friend gTasks As New Collection

	Friend gActiveMailbox As String
	Friend gActiveMailboxIndex As Integer
	Friend gActiveTask As Integer
    Friend gDongleIndex As Integer

    ''' <summary>
    ''' Gates a group of extra task columns in both the schema update and the task load; it must be
    ''' set before ConfigurationLoad runs, or those columns are neither added nor read.
    ''' </summary>
    Public bICTV As Boolean = False
    Public regName As String
    Public regCompany As String
    Public regExpiration As String

    ''' <summary>
    ''' Reads everything into the globals above; on any failure it logs to gInfo.logfile and leaves
    ''' whatever was loaded up to that point in place.
    ''' </summary>
    Friend Sub ConfigurationLoad()
        'load the configuration
        If Not IO.File.Exists(gInfo.Database) Then
            ' A missing database file returns silently with the globals unchanged and no log
            ' entry.
            Exit Sub
        End If

        ' Declared without a type, so the calls below are late-bound; starting at Nothing lets
        ' Finally reference it.
        Dim rs = Nothing
        ' The schema update runs before the open so that every column read below already exists;
        ' if it fails, the failure is only logged and loading continues.
        Try
            Dim oMailbox As Mailbox

            'check for update actions
            If Not CheckUpdateDatabase() Then IO.File.AppendAllText(gInfo.logfile, " --- Database update failed." & vbNewLine)

            'open table
            rs = New DatabaseACCESS
            rs.Database = gInfo.Database
            If rs.Open Then
                rs.Query(gInfo.LocTable)
                ' Read returns a reader whose own Read advances it; only the first row of the
                ' location table is used, and with no rows gInfo keeps its previous values.
                If rs.Read.Read Then
                    ' Boolean columns are assigned as they come, while text columns append "" so
                    ' that a database null becomes an empty string.
                    gInfo.EnableLogging = rs.Read()("LOGGING")
                    gInfo.VerboseLogging = rs.Read()("VERBOSELOGGING")
                    gInfo.ForceDeliveryDownload = rs.Read()("FORCEDELIVERYDOWNLOAD")
					gInfo.LogDir = rs.Read()("LOG DIRECTORY") & ""
					' CInt raises an exception on a null, and the Catch below then abandons the
					' rest of the load, including mailboxes and tasks.
					gInfo.PollingInterval = CInt(rs.Read()("POLLINGINTERVAL"))
					gInfo.ValidRunDays = rs.Read()("VALIDDAYS") & ""
					gInfo.ValidRunHours = rs.Read()("VALIDHOURS") & ""
                    gInfo.Log2Database = CBool(rs.Read()("LOGDATABASE"))
					gInfo.DSNname = rs.Read()("DSN") & ""
					gInfo.DSNuid = rs.Read()("DSNUSERID") & ""
					gInfo.DSNpwd = rs.Read()("DSNPASSWORD") & ""
					gInfo.DSNdb = rs.Read()("DSNDATABASE") & ""
                    gInfo.LogTable = rs.Read()("LOGTABLE") & ""
                    gInfo.PurgeTable = rs.Read()("PURGETABLE")
                    gInfo.PurgeDays = CInt(rs.Read()("PURGEDAYS"))
                    gInfo.WordPath = rs.Read()("WORDTEMPLATE") & ""
                    gInfo.TempDir = rs.Read()("TEMPDIRECTORY") & ""
                    gInfo.SMTP1server = rs.Read()("SMTP1SERVER") & ""
                    gInfo.SMTP1username = rs.Read()("SMTP1USERNAME") & ""
                    gInfo.SMTP1password = rs.Read()("SMTP1PASSWORD") & ""
                    gInfo.SMTP1port = rs.Read()("SMTP1PORT") & ""
                    gInfo.SMTP2server = rs.Read()("SMTP2SERVER") & ""
                    gInfo.SMTP2username = rs.Read()("SMTP2USERNAME") & ""
                    gInfo.SMTP2password = rs.Read()("SMTP2PASSWORD") & ""
                    gInfo.SMTP2port = rs.Read()("SMTP2PORT") & ""
                End If

                'get all mailboxes
                gMailboxes.Clear()
                ' Query reports success as a Boolean, so an unreadable mailbox table is logged and
                ' loading moves on to tasks.
                If rs.Query(gInfo.BoxTable) Then
                    Do While rs.Read.Read
                        oMailbox = New Mailbox
                        oMailbox.strName = rs.Read()("MAILBOXNAME") & ""
                        oMailbox.strOutlookProfile = rs.Read()("OUTLOOKPROFILE") & ""
                        oMailbox.strVersion = rs.Read()("VERSION") & ""
                        gMailboxes.Add(oMailbox)
                    Loop
                Else
                    IO.File.AppendAllText(gInfo.logfile, " --- Strange, could not open the Mailboxtable." & rs.ErrorMessage & vbNewLine)
                End If
                ' Clearing the reference does not affect the Mailbox objects already held by
                ' gMailboxes.
                oMailbox = Nothing

                'get all tasks
                gTasks.Clear()
                ' Task loading nests two cursors: Query/Read walks the task table while
                ' Query2/Read2 reads each task's options, so the outer reader keeps its place.
                If rs.Query(gInfo.TaskTable) Then
                    Do While rs.Read.Read
                        Dim oTask As New Task
                        oTask.strName = rs.Read()("TASKNAME") & ""
                        ' Each task's options live in a table named after it; a task called Daily
                        ' is read from [Daily Options] only if its name ends in a space, otherwise
                        ' from [DailyOptions]. The brackets allow names with spaces.
                        If rs.Query2("SELECT * FROM [" & oTask.strName & "Options]") Then
                            ' gTasks.Add runs once per options row, each row as its own task
                            ' under the task's name. A task whose options table has no rows is
                            ' never added.
                            Do While rs.Read2.Read
                                ' A fresh Task per row, carrying over only the name, so each
                                ' collection entry is a separate object; reusing one object would
                                ' leave every entry showing the last row's values.
                                oTask = New Task With {.strName = oTask.strName}
                                With oTask
                                    'New in task mode
                                    .intEnabled = rs.Read2()("ENABLED")
                                    .strErrorFolder = rs.Read2()("ERRORFOLDER") & ""
                                    .intMove2Error = rs.Read2()("MOVE2ERROR")
                                    .strErrorCategory = rs.Read2()("ERRORCAT") & ""

                                    .strMailbox = rs.Read2()("MAILBOXNAME") & ""
                                    .strInboxOption = rs.Read2()("INBOX OPT") & ""
                                    .strInboxFolder = rs.Read2()("SUBFOLDER") & ""
                                    .intUnreadMailOnly = rs.Read2()("UNREADONLY")
                                    .intAutoDeleteMessage = rs.Read2()("DELETE")
                                    .intMarkAsRead = rs.Read2()("MARKREAD")
                                    .intUseReceivedTime = rs.Read2()("USERECTIME")
                                    .strReceivedTimeValue = rs.Read2()("TIMECOMPARE") & ""
                                    .strFilterSenderName = rs.Read2()("SENDERNAME") & ""
                                    .strFilterAddress = rs.Read2()("ADDRESS") & ""
                                    .strFilterSubject = rs.Read2()("SUBJECT") & ""
                                    .strFilterAttachments = rs.Read2()("ATTNAME") & ""
                                    .intFiltersCS = rs.Read2()("CASESENS")
                                    .strValidRunDays = rs.Read2()("VALIDDAYS") & ""
                                    .strValidRunHours = rs.Read2()("VALIDHOURS") & ""
                                    .intDoExport = rs.Read2()("DOEXPORT")
                                    .strOutputDirectory = rs.Read2()("OUTDIR") & ""

                                    .intCreateDirectory = rs.Read2()("CREATEDIR")
                                    .intSaveAttachments = rs.Read2()("SAVEATT")
                                    .intNumberAttachments = rs.Read2()("NUMATT")
                                    .intExportAttachmentsToOutputDir = rs.Read2()("EXPORTATT")
                                    .intExportType = rs.Read2()("EXPORTTYPE")
                                    .strExportFilename = rs.Read2()("EXPORTFILE") & ""
                                    .intExportNumberFiles = rs.Read2()("NUMFILES")
                                    .intExportSaveMetaInfo = rs.Read2()("EXPORTSAVEINF")
                                    .strExportMetaInfoFile = rs.Read2()("EXPORTFILEINF") & ""
                                    .intExportContent = rs.Read2()("EXPCONT")

                                    .intDoCopy = rs.Read2()("DOCOPY")
                                    .strCopyFolders = rs.Read2()("COPYDIR") & ""
                                    .intCopyAutoCreate = rs.Read2()("COPYCREATEDIR")
                                    .strCopyCategory = rs.Read2()("COPCATEGORY") & ""

                                    .intDoForward = rs.Read2()("DOFORWARD")
                                    .strForwardRecipients = rs.Read2()("RECIPIENTS") & ""
                                    .strForwardMailOption = rs.Read2()("FORWARDOPT") & ""
                                    .strForwardMailName = rs.Read2()("FORWARDTO") & ""
                                    .strForwardMailAddress = rs.Read2()("FORWARDADDRESS") & ""

                                    ' When NOTIFY is null the assignment is skipped and the field
                                    ' keeps the new Task's default.
                                    If Not IsDBNull(rs.Read2()("NOTIFY")) Then .intDoNotify = rs.Read2()("NOTIFY")
                                    .strNotifyRecipients = rs.Read2()("NOTIFYRECIPIENTS") & ""
                                    .strNotifySubject = rs.Read2()("NOTIFYSUBJECT") & ""
                                    ' Double-quote characters in the stored message become line
                                    ' breaks; for example, the stored text Hi"Done loads as two
                                    ' lines, Hi and Done.
                                    .strNotifyMessageText = Replace(rs.Read2()("NOTIFYMESSAGE") & "", """", vbNewLine) & ""
                                    .strNotifyAttachment = rs.Read2()("NOTIFYATTACHMENT") & ""
                                    .intNotifyFailOnError = rs.Read2()("FAILERROR")
                                    .strNotifyMailOption = rs.Read2()("NOTIFYFROMOPT") & ""
                                    .strNotifyMailName = rs.Read2()("NOTIFYFROM") & ""
                                    .strNotifyMailAddress = rs.Read2()("NOTIFYFROMADDRESS") & ""

                                    .intDoMove = rs.Read2()("DOMOVE")
                                    .strOutputFolder = rs.Read2()("OUTFOLDER") & ""
                                    .intMoveAutoCreate = rs.Read2()("MOVECREATEDIR")
                                    .strMoveCategory = rs.Read2()("MOVECATEGORY") & ""

                                    ' These reads run only when bICTV is set; otherwise the fields
                                    ' keep their defaults, which matches the schema update
                                    ' skipping these columns.
                                    If bICTV Then
                                        .intDoPRIROLOR = rs.Read2()("DOICTV")
                                        .strPRIROLORDatabaseTarget = rs.Read2()("STARTPATH") & ""
                                        .strPRIROLORFileFormats = rs.Read2()("FILETYPE") & ""
                                        .strPRIROLORDescriptionRE = rs.Read2()("DESCRIPTIONFILE") & ""
                                        .strPRIROLOROutputDirectory = rs.Read2()("OUTPUTDIR") & ""
                                        .strICTVsite = rs.Read2()("ICTVSITE") & ""
                                        ' NOTIFY, NOTIFYSUBJECT, NOTIFYMESSAGE and the three
                                        ' NOTIFYFROM columns are the same ones read above, so
                                        ' these settings mirror the general notify values, except
                                        ' that this message is not quote-to-newline converted.
                                        If Not IsDBNull(rs.Read2()("NOTIFY")) Then .intICTVnotify = CInt(rs.Read2()("NOTIFY"))
                                        .strICTVnotifyMessageSubject = rs.Read2()("NOTIFYSUBJECT") & ""
                                        .strICTVnotifyMessage = rs.Read2()("NOTIFYMESSAGE") & ""
                                        If Not IsDBNull(rs.Read2()("SUCCESNOTIFY")) Then .intICTVnotifySucces = CInt(rs.Read2()("SUCCESNOTIFY"))
                                        .strICTVnotifyMessageSuccesSubject = rs.Read2()("SUBJECTSUCCES") & ""
                                        .strICTVnotifyMessageSucces = rs.Read2()("NOTIFYMESSAGESUCCES") & ""
                                        .strICTVmailOption = rs.Read2()("NOTIFYFROMOPT") & ""
                                        .strICTVmailName = rs.Read2()("NOTIFYFROM") & ""
                                        .strICTVmailAddress = rs.Read2()("NOTIFYFROMADDRESS") & ""
                                        .strICTVexportOption = rs.Read2()("EXPORTOPTION") & ""
                                        ' An empty or null export option falls back to ICTVhost.
                                        If .strICTVexportOption = "" Then .strICTVexportOption = "ICTVhost"
                                    End If
                                End With
                                gTasks.Add(oTask)
                            Loop
                        Else
                            IO.File.AppendAllText(gInfo.logfile, " --- No options defined. " & rs.ErrorMessage & vbNewLine)
                        End If
                    Loop
                Else
				    IO.File.AppendAllText(gInfo.logfile, " --- Strange, could not open the Tasktable." & rs.ErrorMessage & vbNewLine)
                End If
            Else
                ' A failed open only shows a dialog; nothing is loaded, and Finally still closes
                ' rs.
                MessageBox.Show(rs.ErrorMessage, "Configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Catches anything raised while reading, such as a missing column or an invalid
            ' conversion, and keeps the partial results.
            IO.File.AppendAllText(gInfo.logfile, " --- Read error: " & ex.Message & vbNewLine)
        Finally
            ' Runs on every path after the file-exists check, including a failed open.
            rs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Brings the LOC, BOX and TSK tables up to the current schema by adding missing columns, with
    ''' defaults where needed. Returns False only when a runtime error jumps to ErrHandler.
    ''' </summary>
    Private Function CheckUpdateDatabase() As Boolean

        ' Any runtime error in the checks skips the remaining steps and goes to ErrHandler.
        On Error GoTo ErrHandler

        Dim dsCheck As New DataSet
        Dim rs As New DatabaseACCESS

        rs.Database = gInfo.Database
        If rs.Open Then
            ' Loading the rows into a DataTable gives CheckCol the table's column names. The copy
            ' is taken before any ALTER, so later checks see the schema as it was at the start.
            rs.Query("SELECT * FROM LOC")
            Dim dtLoc As New DataTable
            dtLoc.Load(rs.Read)
            dsCheck.Tables.Add(dtLoc)
            dtLoc = Nothing

            If Not CheckCol(dsCheck, "VERBOSELOGGING") Then
                ' Existing rows receive the default, and the UPDATE then sets every row to False
                ' again.
                rs.Query("ALTER TABLE LOC ADD VERBOSELOGGING BIT DEFAULT 0 WITH VALUES")
                rs.Query("UPDATE LOC SET VERBOSELOGGING = False")
            End If
            If Not CheckCol(dsCheck, "SMTP1SERVER") Then
                rs.Query("ALTER TABLE LOC ADD SMTP1SERVER CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "SMTP1USERNAME") Then
                rs.Query("ALTER TABLE LOC ADD SMTP1USERNAME CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "SMTP1PASSWORD") Then
                rs.Query("ALTER TABLE LOC ADD SMTP1PASSWORD CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "SMTP1PORT") Then
                rs.Query("ALTER TABLE LOC ADD SMTP1PORT CHAR(255)")
            End If
           If Not CheckCol(dsCheck, "SMTP2SERVER") Then
                rs.Query("ALTER TABLE LOC ADD SMTP2SERVER CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "SMTP2USERNAME") Then
                rs.Query("ALTER TABLE LOC ADD SMTP2USERNAME CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "SMTP2PASSWORD") Then
                rs.Query("ALTER TABLE LOC ADD SMTP2PASSWORD CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "SMTP2PORT") Then
                rs.Query("ALTER TABLE LOC ADD SMTP2PORT CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "TEMPDIRECTORY") Then
                rs.Query("ALTER TABLE LOC ADD TEMPDIRECTORY CHAR(255)")
                ' Fills the new column with the system temp path, using forward slashes and
                ' doubled single quotes so it fits in the SQL literal; for example, C:\Temp\ is
                ' stored as C:/Temp/.
                rs.Query("UPDATE LOC SET TEMPDIRECTORY = '" & Replace(Replace(IO.Path.GetTempPath, "\", "/"), "'", "''") & "'")
            End If
            If Not CheckCol(dsCheck, "FORCEDELIVERYDOWNLOAD") Then
                rs.Query("ALTER TABLE LOC ADD FORCEDELIVERYDOWNLOAD BIT")
                ' Concatenating the Boolean True yields the text True, so the statement ends in "=
                ' True" and turns the flag on for existing rows.
                rs.Query("UPDATE LOC SET FORCEDELIVERYDOWNLOAD = " & True)
            End If

            rs.Query("SELECT * FROM BOX")
            dtLoc = New DataTable
            ' A new DataSet for each table keeps the table being checked at Tables(0), which is
            ' where CheckCol looks.
            dsCheck = New DataSet
            dtLoc.Load(rs.Read)
            dsCheck.Tables.Add(dtLoc)
            dtLoc = Nothing
            If Not CheckCol(dsCheck, "VERSION") Then
                rs.Query("ALTER TABLE BOX ADD VERSION CHAR(255)")
                ' The STOPTOLIBRARY table is created only in the same step that adds BOX.VERSION,
                ' so a missing VERSION column is what triggers its creation.
                rs.Query("CREATE TABLE STOPTOLIBRARY (SP_ID integer," & _
                         "SP_Name CHAR(255) )")
            End If

            rs.Query("SELECT * FROM TSK")
            dtLoc = New DataTable
            dsCheck = New DataSet
            dtLoc.Load(rs.Read)
            dsCheck.Tables.Add(dtLoc)
            dtLoc = Nothing
            ' The columns in this block are added only when bICTV is set. They are checked against
            ' TSK, and ConfigurationLoad reads the same names from each task's options table.
            If bICTV Then
                If Not CheckCol(dsCheck, "DOICTV") Then
                    rs.Query("ALTER TABLE TSK ADD DOICTV BIT DEFAULT 0 WITH VALUES")
                    rs.Query("UPDATE TSK SET DOICTV = False")
                End If
                If Not CheckCol(dsCheck, "STARTPATH") Then
                    rs.Query("ALTER TABLE TSK ADD STARTPATH CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "FILETYPE") Then
                    rs.Query("ALTER TABLE TSK ADD FILETYPE CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "DESCRIPTIONFILE") Then
                    rs.Query("ALTER TABLE TSK ADD DESCRIPTIONFILE CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "OUTPUTDIR") Then
                    rs.Query("ALTER TABLE TSK ADD OUTPUTDIR CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "ICTVSITE") Then
                    rs.Query("ALTER TABLE TSK ADD ICTVSITE CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "NOTIFY") Then
                    rs.Query("ALTER TABLE TSK ADD NOTIFY INTEGER")
                End If
                If Not CheckCol(dsCheck, "NOTIFYSUBJECT") Then
                    rs.Query("ALTER TABLE TSK ADD NOTIFYSUBJECT CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "NOTIFYMESSAGE") Then
                    rs.Query("ALTER TABLE TSK ADD NOTIFYMESSAGE CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "SUCCESNOTIFY") Then
                    rs.Query("ALTER TABLE TSK ADD SUCCESNOTIFY INTEGER")
                End If
                If Not CheckCol(dsCheck, "SUBJECTSUCCES") Then
                    rs.Query("ALTER TABLE TSK ADD SUBJECTSUCCES CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "NOTIFYMESSAGESUCCES") Then
                    rs.Query("ALTER TABLE TSK ADD NOTIFYMESSAGESUCCES CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "NOTIFYFROMOPT") Then
                    rs.Query("ALTER TABLE TSK ADD NOTIFYFROMOPT CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "NOTIFYFROM") Then
                    rs.Query("ALTER TABLE TSK ADD NOTIFYFROM CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "NOTIFYFROMADDRESS") Then
                    rs.Query("ALTER TABLE TSK ADD NOTIFYFROMADDRESS CHAR(255)")
                End If
                If Not CheckCol(dsCheck, "EXPORTOPTION") Then
                    rs.Query("ALTER TABLE TSK ADD EXPORTOPTION CHAR(255)")
                End If
            End If
            ' The columns from here on are checked whether or not bICTV is set.
            If Not CheckCol(dsCheck, "DOMOVE") Then
                rs.Query("ALTER TABLE TSK ADD DOMOVE BIT DEFAULT 0 WITH VALUES")
                rs.Query("UPDATE TSK SET DOMOVE = False")
            End If
            If Not CheckCol(dsCheck, "OUTFOLDER") Then
                rs.Query("ALTER TABLE TSK ADD OUTFOLDER CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "MOVECREATEDIR") Then
                rs.Query("ALTER TABLE TSK ADD MOVECREATEDIR BIT DEFAULT 0 WITH VALUES")
                rs.Query("UPDATE TSK SET MOVECREATEDIR = False")
            End If
            If Not CheckCol(dsCheck, "MOVECATEGORY") Then
                rs.Query("ALTER TABLE TSK ADD MOVECATEGORY CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "FORWARDTO") Then
                rs.Query("ALTER TABLE TSK ADD FORWARDTO CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "FORWARDADDRESS") Then
                rs.Query("ALTER TABLE TSK ADD FORWARDADDRESS CHAR(255)")
            End If
            If Not CheckCol(dsCheck, "NOTIFYRECIPIENTS") Then
                ' A missing NOTIFYRECIPIENTS column triggers creation of the STOPTONOTIFY table;
                ' the column itself is not added here.
                rs.Query("CREATE TABLE STOPTONOTIFY (SP_ID integer," & _
                "SP_Name CHAR(255) )")
            End If

        Else
            MessageBox.Show(rs.ErrorMessage, "Config-error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        rs.Close()
        ' Also reached after a failed open, once the dialog has been shown, so True does not
        ' guarantee that any check ran.
        Return True
' Reached only through On Error GoTo, since the normal path returns above.
ErrHandler:
        rs.Close()
        Return False
    End Function
    ''' <summary>
    ''' Reports whether the first table in dsCheck has a column with exactly this name. The =
    ''' comparison follows the module's Option Compare setting, which is case-sensitive by default.
    ''' </summary>
    Private Function CheckCol(ByVal dsCheck As DataSet, ByVal colName As String) As Boolean
		On Error Resume Next
		' Only Tables(0) is searched, so callers must place the table they are checking first.
		For Each dcColumn As DataColumn In dsCheck.Tables(0).Columns
			If dcColumn.ColumnName = colName Then
				Return True
			End If
		Next
		Return False
	End Function
End Module
End Namespace
