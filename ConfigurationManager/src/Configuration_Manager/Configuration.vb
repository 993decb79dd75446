Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Namespace Configuration_Manager
''' <summary>
''' Writes gInfo, gMailboxes and gTasks into the tables that ConfigurationLoad reads: the one row
''' of LOC, a BOX row per mailbox, a TSK row per task and a [task name + "Options"] table per task.
''' An open failure is shown the way ConfigurationLoad shows its own.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend NotInheritable Class Configuration

    ''' <summary>
    ''' Runs the deletes, drops, creates and inserts in a fixed order on one connection and returns
    ''' True only if none of them throws. An Open failure returns False before anything is written.
    ''' </summary>
    Friend Function Save() As Boolean
        Dim rs As New DatabaseACCESS
        rs.Database = gInfo.Database
        If Not rs.Open Then
            MessageBox.Show(rs.ErrorMessage, "Configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Try
            With gInfo
                ' Deleting before the insert keeps LOC at a single row however many times Save
                ' runs.
                Execute(rs, "DELETE FROM LOC")
                ' Names and values are paired by position, so a new setting needs an entry at the
                ' same index in both arrays.
                Insert(rs, "LOC", _
                    New String() {"LOGGING", "VERBOSELOGGING", "FORCEDELIVERYDOWNLOAD", "LOG DIRECTORY", "POLLINGINTERVAL", "VALIDDAYS", "VALIDHOURS", "LOGDATABASE", "DSN", "DSNUSERID", "DSNPASSWORD", "DSNDATABASE", "LOGTABLE", "PURGETABLE", "PURGEDAYS", "WORDTEMPLATE", "TEMPDIRECTORY", "SMTP1SERVER", "SMTP1USERNAME", "SMTP1PASSWORD", "SMTP1PORT", "SMTP2SERVER", "SMTP2USERNAME", "SMTP2PASSWORD", "SMTP2PORT"}, _
                    New Object() {.EnableLogging, .VerboseLogging, .ForceDeliveryDownload, .LogDir, .PollingInterval, .ValidRunDays, .ValidRunHours, .Log2Database, .DSNname, .DSNuid, .DSNpwd, .DSNdb, .LogTable, .PurgeTable, .PurgeDays, .WordPath, .TempDir, .SMTP1server, .SMTP1username, .SMTP1password, .SMTP1port, .SMTP2server, .SMTP2username, .SMTP2password, .SMTP2port})
            End With

            ' BOX is rebuilt from scratch, one row per mailbox in gMailboxes order.
            Execute(rs, "DELETE FROM BOX")
            For Each oMailbox As Mailbox In gMailboxes
                Insert(rs, "BOX", New String() {"MAILBOXNAME", "OUTLOOKPROFILE", "VERSION"}, New Object() {oMailbox.strName, oMailbox.strOutlookProfile, oMailbox.strVersion})
            Next

            ' The options tables of the tasks saved last time go with their TSK rows.
            Dim oldTasks As New Collection
            ' gInfo.TaskTable is used as the whole command text, so it must be a query whose
            ' result has a TASKNAME column. End Using closes the reader before the DROP statements
            ' run on the same connection.
            Using dbRead As OdbcDataReader = New OdbcCommand(gInfo.TaskTable, rs.Connection).ExecuteReader
                Do While dbRead.Read
                    ' Appending an empty string turns a DBNull name into an empty String before it
                    ' is stored.
                    oldTasks.Add(dbRead("TASKNAME") & "")
                Loop
            End Using
            ' The drops must come before DELETE FROM TSK, because the old task names are read from
            ' the TSK rows.
            For Each strOld As String In oldTasks
                Try
                    Execute(rs, "DROP TABLE [" & strOld & "Options]")
                Catch ex As OdbcException
                    ' A task saved without options has no table to drop.
                End Try
            Next
            Execute(rs, "DELETE FROM TSK")

            For Each oTask As Task In gTasks
                ' Each task gets its TSK row first, and then its own options table below.
                Insert(rs, "TSK", New String() {"TASKNAME"}, New Object() {oTask.strName})
                With oTask
                    Dim cols As String() = {"ENABLED", "ERRORFOLDER", "MOVE2ERROR", "ERRORCAT", "MAILBOXNAME", "INBOX OPT", "SUBFOLDER", "UNREADONLY", "DELETE", "MARKREAD", "USERECTIME", "TIMECOMPARE", "SENDERNAME", "ADDRESS", "SUBJECT", "ATTNAME", "CASESENS", "VALIDDAYS", "VALIDHOURS", "DOEXPORT", "OUTDIR", "CREATEDIR", "SAVEATT", "NUMATT", "EXPORTATT", "EXPORTTYPE", "EXPORTFILE", "NUMFILES", "EXPORTSAVEINF", "EXPORTFILEINF", "EXPCONT", "DOCOPY", "COPYDIR", "COPYCREATEDIR", "COPCATEGORY", "DOFORWARD", "RECIPIENTS", "FORWARDOPT", "FORWARDTO", "FORWARDADDRESS", "NOTIFY", "NOTIFYRECIPIENTS", "NOTIFYSUBJECT", "NOTIFYMESSAGE", "NOTIFYATTACHMENT", "FAILERROR", "NOTIFYFROMOPT", "NOTIFYFROM", "NOTIFYFROMADDRESS", "DOMOVE", "OUTFOLDER", "MOVECREATEDIR", "MOVECATEGORY"}
                    ' The dialog's ]|[ and loaded line breaks are stored as the double quotes that ConfigurationLoad turns back into line breaks.
                    Dim values As Object() = {.intEnabled, .strErrorFolder, .intMove2Error, .strErrorCategory, .strMailbox, .strInboxOption, .strInboxFolder, .intUnreadMailOnly, .intAutoDeleteMessage, .intMarkAsRead, .intUseReceivedTime, .strReceivedTimeValue, .strFilterSenderName, .strFilterAddress, .strFilterSubject, .strFilterAttachments, .intFiltersCS, .strValidRunDays, .strValidRunHours, .intDoExport, .strOutputDirectory, .intCreateDirectory, .intSaveAttachments, .intNumberAttachments, .intExportAttachmentsToOutputDir, .intExportType, .strExportFilename, .intExportNumberFiles, .intExportSaveMetaInfo, .strExportMetaInfoFile, .intExportContent, .intDoCopy, .strCopyFolders, .intCopyAutoCreate, .strCopyCategory, .intDoForward, .strForwardRecipients, .strForwardMailOption, .strForwardMailName, .strForwardMailAddress, .intDoNotify, .strNotifyRecipients, .strNotifySubject, Replace(Replace(.strNotifyMessageText & "", "]|[", """"), vbNewLine, """"), .strNotifyAttachment, .intNotifyFailOnError, .strNotifyMailOption, .strNotifyMailName, .strNotifyMailAddress, .intDoMove, .strOutputFolder, .intMoveAutoCreate, .strMoveCategory}
                    Dim colDefs As New List(Of String)
                    For i As Integer = 0 To cols.Length - 1
                        ' The SQL type comes from the runtime type of the value. A Boolean gives
                        ' BIT, an Integer gives INTEGER, and anything else gives CHAR(255),
                        ' including Nothing, which matches neither test.
                        colDefs.Add("[" & cols(i) & "] " & If(TypeOf values(i) Is Boolean, "BIT", If(TypeOf values(i) Is Integer, "INTEGER", "CHAR(255)")))
                    Next
                    ' A task named Daily gets the table [DailyOptions]. If two tasks share a name,
                    ' the second CREATE throws and Save returns False.
                    Execute(rs, "CREATE TABLE [" & .strName & "Options] (" & String.Join(", ", colDefs) & ")")
                    Insert(rs, .strName & "Options", cols, values)
                End With
            Next
        Catch ex As Exception
            ' The failure is appended to the log file rather than shown. Finally still closes the
            ' connection before False is returned.
            IO.File.AppendAllText(gInfo.logfile, " --- Write error: " & ex.Message & vbNewLine)
            Return False
        Finally
            rs.Close()
        End Try
        ' This line is reached only when no statement threw.
        Return True
    End Function

    Private Sub Execute(ByVal rs As DatabaseACCESS, ByVal sql As String)
        ' The text runs as given, with no parameters. Exceptions go to the caller: either Save's
        ' outer handler or the per-table handler around DROP.
        Call New OdbcCommand(sql, rs.Connection).ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Inserts one row, the values passed as parameters.
    ''' </summary>
    Private Sub Insert(ByVal rs As DatabaseACCESS, ByVal table As String, ByVal cols As String(), ByVal values As Object())
        ' For BOX with three columns, this builds INSERT INTO [BOX] ([MAILBOXNAME],
        ' [OUTLOOKPROFILE], [VERSION]) VALUES (?, ?, ?).
        Dim dbCommand As New OdbcCommand("INSERT INTO [" & table & "] ([" & String.Join("], [", cols) & "]) VALUES (" & String.Join(", ", Enumerable.Repeat("?", cols.Length)) & ")", rs.Connection)
        For Each value As Object In values
            ' ODBC parameters bind by position, not by name, so values must follow the order of
            ' cols. Nothing is sent as DBNull.
            dbCommand.Parameters.AddWithValue("?", If(value, DBNull.Value))
        Next
        dbCommand.ExecuteNonQuery()
    End Sub
End Class
End Namespace
