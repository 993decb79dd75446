' Loads the program's configuration from an Access database file into module-wide globals: one
' settings row into gInfo, every mailbox row into gMailboxes, and one Task per subtask row into
' gTasks. ConfigurationLoad first calls CheckUpdateDatabase, which adds any missing columns to
' tblSettings, tblMailboxes and tblsubtasks so that the reads that follow find every column they
' name. CheckCol decides whether a column exists by scanning the columns of a DataTable loaded
' from a SELECT on that table. Most failures are appended to gErrorFile instead of being raised. A
' failed database open is shown in a message box.
Imports System.Windows.Forms

Module modCommon
    ''' <summary>
    ''' Holds the database path read by every routine here and receives the settings row on each
    ''' ConfigurationLoad.
    ''' </summary>
    Friend gInfo As ProductInfo = New ProductInfo()
    ''' <summary>
    ''' Refilled from tblMailboxes on each ConfigurationLoad. Each item is a Mailbox object.
    ''' </summary>
    Friend gMailboxes As Collection = New Collection()
    ''' <summary>
    ''' Holds one Task per tblSubtasks row, not one per tblTasks row, so a task name can appear
    ''' several times.
    ''' </summary>
    Friend gTasks As Collection = New Collection()
    Friend gActiveMailbox As String
    Friend gActiveMailboxIndex As Integer
    Friend gActiveTask As Integer
    Friend gDongleIndex As Integer
    Public regName As String
    Public regCompany As String
    Public regExpiration As String
    ''' <summary>
    ''' Controls whether ConfigurationLoad reads the ICTV columns of each subtask. It must be set
    ''' before ConfigurationLoad runs. While it is False, those Task fields are not assigned at all.
    ''' </summary>
    Public bICTV As Boolean = False
    '---------------------------------------------------------------------------------------------------
    ' Name : ConfigurationLoad
    '---------------------------------------------------------------------------------------------------
    Friend Sub ConfigurationLoad()
        ' A missing database file ends the load before anything is cleared, so gMailboxes and
        ' gTasks keep whatever a previous load put in them.
        If IO.File.Exists(gInfo.Database) = False Then Exit Sub
        Dim g As Object = Nothing
        Dim h As Object = Nothing
        Try
            ' The schema update has to run before the reads below, because those reads name
            ' columns it may have just added. A False result is only logged, and loading still
            ' goes on, so a later read of a column that was not added fails into the Catch.
            If Not CheckUpdateDatabase() Then IO.File.AppendAllText(gErrorFile, "<Database schema update failed." & vbCrLf)

            ' g and h are declared As Object before the Try so that the Finally block can reach
            ' them. Because of that type, every call on them is late-bound.
            g = New DatabaseACCESS
            g.Database = gInfo.Database
            If g.Open Then
                g.Query("Select * from tblSettings")
                ' Only the first tblSettings row is used, and with no row gInfo keeps its earlier
                ' values. Text columns are concatenated with "" so that a NULL becomes an empty
                ' string. Flag and number columns are assigned directly, so a NULL in one of them
                ' fails the conversion and ends the load in the Catch.
                If g.Read.Read Then
                    With gInfo
                        .EnableLogging = g.Read("EnableLogging")
                        .VerboseLogging = g.Read("VerboseLogging")
                        .ForceDeliveryDownload = g.Read("ForceDeliveryDownload")
                        .LogDir = g.Read("LogDir") & ""
                        .PollingInterval = g.Read("PollingInterval")
                        .ValidRunDays = g.Read("ValidRunDays") & ""
                        .ValidRunHours = g.Read("ValidRunHours") & ""

                        .Log2Database = g.Read("Log2Database")
                        .DSNname = g.Read("DSNname") & ""
                        .DSNuid = g.Read("DSNuid") & ""
                        .DSNpwd = g.Read("DSNpwd") & ""
                        .DSNdb = g.Read("DSNdb") & ""
                        .LogTable = g.Read("LogTable") & ""
                        .PurgeTable = g.Read("PurgeTable")
                        .PurgeDays = g.Read("PurgeDays")
                        .WordPath = g.Read("WordPath") & ""

                        .TempDir = g.Read("TempDir") & ""
                        .SMTP1server = g.Read("SMTP1server") & ""
                        .SMTP1username = g.Read("SMTP1username") & ""
                        .SMTP1password = g.Read("SMTP1password") & ""
                        .SMTP1port = g.Read("SMTP1port") & ""
                        .SMTP2server = g.Read("SMTP2server") & ""
                        .SMTP2username = g.Read("SMTP2username") & ""
                        .SMTP2password = g.Read("SMTP2password") & ""
                        .SMTP2port = g.Read("SMTP2port") & ""


                    End With
                End If

                ' Read Mailboxes
                Dim m As Mailbox
                ' The list is cleared before the query is run, so a failed mailbox query leaves
                ' gMailboxes empty rather than stale.
                gMailboxes.Clear()
                ' Query's Boolean result chooses between reading rows and logging. A query that
                ' succeeds but returns no rows logs nothing and leaves the collection empty.
                If g.Query("Select * from tblMailboxes") Then
                    While g.Read.Read
                        m = New Mailbox
                        With m
                            .strName = g.Read("Mailbox") & ""
                            .strOutlookProfile = g.Read("Profile") & ""
                            .strVersion = g.Read("Version") & ""
                        End With
                        gMailboxes.Add(m)
                    End While
                Else
                    IO.File.AppendAllText(gErrorFile, "< No Mailboxes Configured, please check. >" & g.ErrorMessage & vbCrLf)
                End If
                m = Nothing

                ' Read Tasks
                Dim t As Task
                gTasks.Clear()
                ' The second connection exists because g is reused for the subtask query on every
                ' pass. Keeping the tblTasks reader on h lets the outer loop go on after each
                ' inner g.Query replaces g's reader.
                h = New DatabaseACCESS
                h.Database = gInfo.Database
                ' AndAlso means Query is tried only after a successful Open. Either failure lands
                ' in the same "No Tasks" log line, carrying h.ErrorMessage.
                If h.Open AndAlso h.Query("Select * from tblTasks") Then
                    While h.Read.Read
                        ' This Task only carries the task name into the subtask query and is never
                        ' added to gTasks itself.
                        t = New Task
                        With t
                            .strName = h.Read("Name") & ""
                            ' Single quotes in the task name are doubled to keep the SQL literal
                            ' intact, so O'Brien becomes O''Brien. This query runs on g, while
                            ' the tblTasks rows are read through h, so g.Read refers to the
                            ' subtask rows.
                            If g.Query("Select * from tblSubtasks Where TaskName='" & Replace(t.strName, "'", "''") & "'") Then
                                While g.Read.Read
                                    ' Each subtask row gets a fresh Task that copies the parent
                                    ' name. A task with three subtask rows therefore adds three
                                    ' entries with the same strName, and a task whose query
                                    ' returns no rows adds none and logs nothing.
                                    t = New Task With {.strName = t.strName}
                                    With t
                                    .intEnabled = g.Read("Enabled") ' "Enabled" 'Enabled
                                    .strErrorFolder = g.Read("ErrorFolder") & ""  'ErrorFolder
                                    .intMove2Error = g.Read("Move2Error")  'Move2Error
                                    .strErrorCategory = g.Read("ErrorCategory") & ""  'ErrorCategory
                                    .strMailbox = g.Read("Mailbox") & "" 'Mailbox
                                    .strInboxOption = g.Read("InboxOption") & "" 'InboxOption
                                    .strInboxFolder = g.Read("InboxFolder") & ""  'InboxFolder
                                    .intUnreadMailOnly = g.Read("UnreadMailOnly")  'UnreadMailOnly
                                    .intAutoDeleteMessage = g.Read("AutoDeleteMessage")  'AutoDeleteMessage
                                    .intMarkAsRead = g.Read("MarkAsRead")  'MarkAsRead
                                    .intUseReceivedTime = g.Read("UseReceivedTime") 'UseReceivedTime
                                    .strReceivedTimeValue = g.Read("ReceivedTimeValue") & "" 'ReceivedTimeValue
                                    .strFilterSenderName = g.Read("FilterSenderName") & "" 'FilterSenderName
                                    .strFilterAddress = g.Read("FilterAddress") & "" 'FilterAddress
                                    .strFilterSubject = g.Read("FilterSubject") & "" 'FilterSubject
                                    .strFilterAttachments = g.Read("FilterAttachments") & "" 'FilterAttachments
                                    .intFiltersCS = g.Read("FiltersCS")  'FiltersCS
                                    .strValidRunDays = g.Read("ValidRunDays") & "" 'ValidRunDays
                                    .strValidRunHours = g.Read("ValidRunHours") & "" 'ValidRunHours
                                    .intDoExport = g.Read("DoExport")  'DoExport
                                    .strOutputDirectory = g.Read("OutputDirectory") & "" 'OutputDirectory
                                    .intCreateDirectory = g.Read("CreateDirectory")  'CreateDirectory
                                    .intSaveAttachments = g.Read("SaveAttachments")  'SaveAttachments
                                    .intNumberAttachments = g.Read("NumberAttachments")  'NumberAttachments
                                    .intExportAttachmentsToOutputDir = g.Read("ExportAttachmentsToOutputDir")  'ExportAttachmentsToOutputDir
                                    .intExportType = g.Read("ExportType")  'ExportType
                                    .strExportFilename = g.Read("ExportFilename") & "" 'ExportFilename
                                    .intExportNumberFiles = g.Read("ExportNumberFiles")  'ExportNumberFiles
                                    .intExportSaveMetaInfo = g.Read("ExportSaveMetaInfo")  'ExportSaveMetaInfo
                                    .strExportMetaInfoFile = g.Read("ExportMetaInfoFile") & "" 'ExportMetaInfoFile
                                    .intExportContent = g.Read("ExportContent")  'ExportContent
                                    .intDoCopy = g.Read("DoCopy")  'DoCopy
                                    .strCopyFolders = g.Read("CopyFolders") & "" 'CopyFolders
                                    .intCopyAutoCreate = g.Read("CopyAutoCreate")  'CopyAutoCreate
                                    .strCopyCategory = g.Read("CopyCategory") & "" 'CopyCategory
                                    .intDoForward = g.Read("DoForward")  'DoForward
                                    .strForwardRecipients = g.Read("ForwardRecipients") & ""  'ForwardRecipients
                                    .strForwardMailOption = g.Read("ForwardMailOption") & "" 'ForwardMailOption
                                    .strForwardMailName = g.Read("ForwardMailName") & "" 'ForwardMailName
                                    .strForwardMailAddress = g.Read("ForwardMailAddress") & "" 'ForwardMailAddress
                                    .intDoNotify = g.Read("DoNotify")  'DoNotify
                                    .strNotifyRecipients = g.Read("NotifyRecipients") & "" 'NotifyRecipients
                                    .strNotifySubject = g.Read("NotifySubject") & "" 'NotifySubject
                                    .strNotifyMessageText = Replace(g.Read("NotifyMessageText") & "", vbCrLf, vbCrLf) & "" 'NotifyMessageText
                                    .strNotifyAttachment = g.Read("NotifyAttachment") & ""  'NotifyAttachment
                                    .intNotifyFailOnError = g.Read("NotifyFailOnError")  'NotifyFailOnError
                                    .strNotifyMailOption = g.Read("NotifyMailOption") & "" 'NotifyMailOption
                                    .strNotifyMailName = g.Read("NotifyMailName") & "" 'NotifyMailName
                                    .strNotifyMailAddress = g.Read("NotifyMailAddress") & "" 'NotifyMailAddress
                                    .intDoMove = g.Read("DoMove")
                                    .strOutputFolder = g.Read("OutputFolder") & ""
                                    .intMoveAutoCreate = g.Read("MoveAutoCreate")
                                    .strMoveCategory = g.Read("MoveCategory") & ""
                                    ' With bICTV False, the ICTV fields keep whatever a new Task
                                    ' holds, whatever the database says.
                                    If bICTV = True Then
                                        .intDoICTV = g.Read("DoICTV")
                                        .strICTVDatabaseTarget = g.Read("ICTVDatabaseTarget") & ""
                                        .strICTVFileFormats = g.Read("ICTVFileFormats") & ""
                                        .strICTVDescriptionRE = g.Read("ICTVDescriptionRE") & ""
                                        .strICTVOutputDirectory = g.Read("ICTVOutputDirectory") & ""
                                        .strICTVsite = g.Read("ICTVsite") & ""
                                        'Notify
                                        If IsDBNull(g.Read("ICTVnotify")) = False Then .intICTVnotify = g.Read("ICTVnotify")
                                        .strICTVnotifyMessageSubject = g.Read("ICTVnotifyMessageSubject") & ""
                                        .strICTVnotifyMessage = g.Read("ICTVnotifyMessage") & ""

                                        'NotifySucces
                                        If IsDBNull(g.Read("ICTVnotifySucces")) = False Then .intICTVnotifySucces = g.Read("ICTVnotifySucces")
                                        .strICTVnotifyMessageSuccesSubject = g.Read("ICTVnotifyMessageSuccesSubject") & ""
                                        .strICTVnotifyMessageSucces = g.Read("ICTVnotifyMessageSucces") & ""


                                        .strICTVmailOption = g.Read("ICTVmailOption") & ""
                                        .strICTVmailName = g.Read("ICTVmailName") & ""
                                        .strICTVmailAddress = g.Read("ICTVmailAddress") & ""
                                        .strICTVexportOption = g.Read("ICTVexportOption") & ""
                                        'default ICTV export option rtf
                                        If .strICTVexportOption = "" Then .strICTVexportOption = "rtf"


                                    End If
                                    End With
                                    ' The Task is added inside the subtask loop, once for each
                                    ' subtask row read.
                                    gTasks.Add(t)
                                End While
                            Else
                                ' This message appears only when the subtask query itself fails,
                                ' not when it returns zero rows.
                                IO.File.AppendAllText(gErrorFile, "< No Subtasks, please check. >" & g.ErrorMessage & vbCrLf)
                            End If
                        End With
                    End While
                Else
                    IO.File.AppendAllText(gErrorFile, "< No Tasks, please check. >" & h.ErrorMessage & vbCrLf)
                End If
            Else
                MessageBox.Show(g.ErrorMessage, "Error reading configuration file!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            ' Any exception stops the load at that point. Mailboxes and tasks added before the
            ' error stay in the collections, so they can be partly filled.
            IO.File.AppendAllText(gErrorFile, "<Configuration load failed. " & ex.Message & vbCrLf)
        Finally
            ' h is still Nothing if the exception came before the task connection was created,
            ' which is why it is tested here.
            If h IsNot Nothing Then h.Close()
            g.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each table is checked the same way: load its current columns through a SELECT, then for each
    ''' expected column that is missing run ALTER TABLE ADD COLUMN, sometimes followed by an UPDATE
    ''' that gives existing rows a value. Columns that already exist are left alone, so a second run
    ''' adds nothing. A runtime error jumps to FUNC_ERROR and returns False. The normal path returns
    ''' True, including when the database could not be opened.
    ''' </summary>
    Private Function CheckUpdateDatabase() As Boolean
        On Error GoTo FUNC_ERROR
        Dim ds As New DataSet
        Dim f As DatabaseACCESS = Nothing

        f = New DatabaseACCESS
        f.Database = gInfo.Database
        If f.Open = True Then
            f.Query("Select * from tblSettings")
            Dim dt As New DataTable
            ' DataTable.Load takes its schema from the reader even when there are no rows, so
            ' CheckCol still sees every column of an empty table.
            dt.Load(f.Read)
            ds.Tables.Add(dt)
            If Not CheckCol(ds, "WordPath") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN WordPath TEXT(255)")
                ' The default path is written to every settings row, but only in the run that
                ' creates the column.
                f.Query("update tblSettings set WordPath='c:\program files\microsoft office\office14\winword.exe'")
            End If
            If Not CheckCol(ds, "SMTP1server") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN SMTP1server TEXT(255)")
            End If
            If Not CheckCol(ds, "SMTP1username") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN SMTP1username TEXT(255)")
            End If
            If Not CheckCol(ds, "SMTP1password") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN SMTP1password TEXT(255)")
            End If
            If Not CheckCol(ds, "SMTP1port") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN SMTP1port TEXT(255)")
            End If
            If Not CheckCol(ds, "SMTP2server") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN SMTP2server TEXT(255)")
            End If
            If Not CheckCol(ds, "SMTP2username") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN SMTP2username TEXT(255)")
            End If
            If Not CheckCol(ds, "SMTP2password") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN SMTP2password TEXT(255)")
            End If
            If Not CheckCol(ds, "SMTP2port") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN SMTP2port TEXT(255)")
            End If
            If Not CheckCol(ds, "TempDir") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN TempDir TEXT(255)")
                f.Query("update tblSettings set TempDir=''")
            End If

            If Not CheckCol(ds, "ForceDeliveryDownload") Then
                f.Query("ALTER TABLE tblSettings ADD COLUMN ForceDeliveryDownload Bit")
                ' Concatenating the Boolean gives the SQL text "Update tblSettings set
                ' ForceDeliveryDownload=True", which Access accepts as a Yes/No value.
                f.Query("Update tblSettings set ForceDeliveryDownload=" & True)
            End If


            ' dt and ds are replaced before each table is checked, because CheckCol looks only at
            ' Tables(0). Adding to the old DataSet would keep testing against the tblSettings
            ' columns.
            f.Query("Select * from tblMailboxes")
            dt = New DataTable
            ds = New DataSet
            dt.Load(f.Read)
            ds.Tables.Add(dt)
            If Not CheckCol(ds, "Version") Then
                f.Query("ALTER TABLE tblMailboxes ADD COLUMN Version TEXT(150)")
                f.Query("update tblMailboxes set Version=''")
            End If

            ' Access table names are not case-sensitive, so tblsubtasks here is the same table
            ' that ConfigurationLoad queries as tblSubtasks.
            f.Query("Select * from tblsubtasks")
            dt = New DataTable
            ds = New DataSet
            dt.Load(f.Read)
            ds.Tables.Add(dt)
            If Not CheckCol(ds, "DoICTV") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN DoICTV BIT")
            End If
            If Not CheckCol(ds, "ICTVDatabaseTarget") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVDatabaseTarget text(255)")
            End If
            If Not CheckCol(ds, "ICTVFileFormats") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVFileFormats TEXT(255)")
            End If
            If Not CheckCol(ds, "ICTVDescriptionRE") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVDescriptionRE TEXT(255)")
            End If
            If Not CheckCol(ds, "ICTVOutputDirectory") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVOutputDirectory text(255)")
            End If
            If Not CheckCol(ds, "ICTVsite") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVsite text(255)")
            End If
            'notify when error
            If Not CheckCol(ds, "ICTVnotify") Then
                ' Unlike some columns below, the BIT columns added here get no follow-up UPDATE.
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVnotify BIT")
            End If
            If Not CheckCol(ds, "ICTVnotifyMessageSubject") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVnotifyMessageSubject text(255)")
            End If
            If Not CheckCol(ds, "ICTVnotifyMessage") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVnotifyMessage TEXT(255)")
            End If
            'notify when success
            If Not CheckCol(ds, "ICTVnotifySucces") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVnotifySucces BIT")
            End If
            If Not CheckCol(ds, "ICTVnotifyMessageSuccesSubject") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVnotifyMessageSuccesSubject TEXT(255)")
            End If
            If Not CheckCol(ds, "ICTVnotifyMessageSucces") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVnotifyMessageSucces TEXT(255)")
            End If


            If Not CheckCol(ds, "ICTVmailOption") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVmailOption TEXT(255)")
            End If
            If Not CheckCol(ds, "ICTVmailName") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVmailName TEXT(255)")
            End If
            If Not CheckCol(ds, "ICTVmailAddress") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVmailAddress TEXT(255)")
            End If
            If Not CheckCol(ds, "ICTVexportOption") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ICTVexportOption text(255)")
            End If



            If Not CheckCol(ds, "UseReceivedTime") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN UseReceivedTime BIT")
                ' False concatenates to the text "False", so existing rows get "Update tblSubtasks
                ' set UseReceivedTime=False".
                f.Query("Update tblSubtasks set UseReceivedTime=" & False)
            End If
            If Not CheckCol(ds, "ReceivedTimeValue") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ReceivedTimeValue TEXT(255)")
                f.Query("Update tblSubtasks set ReceivedTimeValue=''")
            End If


            ' The new mail-option column is filled with an empty string in every existing row,
            ' while the name and address columns that follow are added without a value.
            If Not CheckCol(ds, "ForwardMailOption") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ForwardMailOption TEXT(255)")
                f.Query("Update tblSubtasks set ForwardMailOption=''")
            End If
            If Not CheckCol(ds, "ForwardMailName") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ForwardMailName TEXT(255)")
            End If
            If Not CheckCol(ds, "ForwardMailAddress") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ForwardMailAddress TEXT(255)")
            End If

            If Not CheckCol(ds, "NotifyMailOption") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN NotifyMailOption TEXT(255)")
                f.Query("Update tblSubtasks set NotifyMailOption=''")
            End If
            If Not CheckCol(ds, "NotifyMailName") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN NotifyMailName TEXT(255)")
            End If
            If Not CheckCol(ds, "NotifyMailAddress") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN NotifyMailAddress TEXT(255)")
            End If

            If Not CheckCol(ds, "NumberAttachments") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN NumberAttachments BIT")
                ' NumberAttachments and ExportAttachmentsToOutputDir start as False for existing
                ' rows, which keeps the later direct assignment in ConfigurationLoad from meeting
                ' a NULL in those rows.
                f.Query("Update tblSubtasks set NumberAttachments=" & False)
            End If
            If Not CheckCol(ds, "ExportAttachmentsToOutputDir") Then
                f.Query("ALTER TABLE tblsubtasks ADD COLUMN ExportAttachmentsToOutputDir BIT")
                f.Query("Update tblSubtasks set ExportAttachmentsToOutputDir=" & False)
            End If


        Else
            ' An open failure is shown to the user but still falls through to Return True. The
            ' caller therefore logs no schema failure and then tries its own open, which fails the
            ' same way and shows a second message.
            MessageBox.Show(f.ErrorMessage, "Error reading configuration file!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Closing here covers both the success path and the open-failure path. The error path
        ' closes the connection separately at FUNC_ERROR.
        f.Close()
        Return True
FUNC_ERROR:
        ' f is tested because an error raised before or during its construction leaves it Nothing.
        If f IsNot Nothing Then f.Close()
        Return False
    End Function

    ''' <summary>
    ''' Returns True as soon as a column of the first table in dsCheck has exactly colName as its
    ''' ColumnName. For example, with tblMailboxes columns Mailbox, Profile and Version,
    ''' CheckCol(ds, "Version") returns True on the third column. On Error Resume Next keeps an
    ''' error in here from reaching the caller's FUNC_ERROR handler.
    ''' </summary>
    Private Function CheckCol(ByVal dsCheck As DataSet, ByVal colName As String) As Boolean
        On Error Resume Next
        For Each c As DataColumn In dsCheck.Tables(0).Columns
            If c.ColumnName = colName Then
                Return True
            End If
        Next
        ' Reached when no column matches, which makes the caller add the column.
        Return False
    End Function
End Module
