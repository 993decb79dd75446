Imports System.Data.Odbc
''' <summary>
''' The daemon's database log on the MariaDB server that .ci/run starts, through its DSN MailDaemonLog.
''' </summary>
<TestFixture>
Public Class LogDatabaseTests

    ''' <summary>
    ''' Opens a new ODBC connection per call, binds values in order and fills the function's return
    ''' variable with any result rows. Statements without rows return an empty table.
    ''' </summary>
    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        Using con As New OdbcConnection("DSN=MailDaemonLog;UID=maildaemon;PWD=maildaemon;DATABASE=maildaemon")
            con.Open()
            Dim cmd As New OdbcCommand(text, con)
            For Each value As Object In values
                ' ODBC binds parameters by position to the "?" markers, so the name is left empty.
                cmd.Parameters.AddWithValue("", value)
            Next
            Sql = New DataTable
            Call New OdbcDataAdapter(cmd).Fill(Sql)
        End Using
    End Function

    ''' <summary>
    ''' Runs the start-up behind the licence check with database logging on (table pmtest) until
    ''' its main loop ends; returns the daemon's log.
    ''' </summary>
    Private Shared Function Start(ByVal dsn As String) As String
        ' A new directory per start holds both the registry and the log, so the Single at the end
        ' finds exactly this start's log file.
        Dim dir As String = Path.Combine(Path.GetTempPath, "pmdb_" & Guid.NewGuid.ToString("N"))
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", dir & "/registry")
        gInfo.LogDir = dir
        gInfo.Log2Database = True
        gInfo.DSNname = dsn
        gInfo.DSNuid = "maildaemon"
        gInfo.DSNpwd = "maildaemon"
        gInfo.DSNdb = "maildaemon"
        gInfo.LogTable = "pmtest"
        ' Reset so a test can tell that this start's main loop ran to its end.
        gStopped = False
        Common.StartAndStop()
        Return File.ReadAllText(Directory.GetFiles(dir, "*.log").Single)
    End Function

    ''' <summary>Writes one row as an action of task "Task 'A'" does, with PurgeTable as given.</summary>
    Private Shared Sub LogAction(ByVal purge As Boolean)
        gInfo.PurgeTable = purge
        gInfo.PurgeDays = 30
        gTasks.Clear()
        ' A task name and a sender with apostrophes check that quoting survives the insert.
        gTasks.Add(New Configuration_Manager.Task With {.strName = "Task 'A'"})
        gActiveTask = 1
        gActiveMailbox = "Mailbox"
        gCurrentFolder = "\\Mailbox\Inbox"
        ' The connection is open only around the single LogDatabase call.
        dblogDatabase.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb)
        LogDatabase("EXPORT", "Ann O'Neil", "ann@example.com", "Report", 2, 1, #5/1/2024 10:00:00 AM#)
        dblogDatabase.Close()
    End Sub

    <Test, Timeout(60000)>
    Public Sub StartCreatesTheTableAndAnActionWritesARow()
        Sql("DROP TABLE IF EXISTS pmtest")
        StringAssert.Contains("> Created logtable [pmtest]", Start("MailDaemonLog"))
        LogAction(False)
        Assert.IsTrue(gInfo.Log2Database)
        Dim row() As Object = Sql("SELECT * FROM pmtest").Rows.Cast(Of DataRow).Single.ItemArray
        ' The first column is the time of writing, checked to within a minute of now.
        Assert.That(row(0), [Is].EqualTo(Now).Within(1).Minutes)
        ' The remaining columns follow LogDatabase's arguments in order. Its argument 1 is stored
        ' as "TXT".
        Assert.AreEqual(New Object() {"Mailbox", "Task 'A'", "EXPORT", "\\Mailbox\Inbox", "Ann O'Neil", "ann@example.com", "Report", 2, "TXT", #5/1/2024 10:00:00 AM#}, row.Skip(1).ToArray)
    End Sub

    <Test, Timeout(60000)>
    Public Sub PurgeDeletesRowsOlderThanPurgeDays()
        ' A first start makes sure pmtest exists before rows are removed from it.
        Start("MailDaemonLog")
        Sql("DELETE FROM pmtest")
        ' One row 31 days old, one day beyond PurgeDays of 30.
        Sql("INSERT INTO pmtest (fldDate, fldSubject) VALUES (?, 'old')", Now.AddDays(-31))
        StringAssert.DoesNotContain("Created logtable", Start("MailDaemonLog"), "the start keeps a table that exists")
        LogAction(True)
        ' Only the row just logged is left; purging removed the 31-day-old one.
        Assert.AreEqual({"Report"}, Sql("SELECT fldSubject FROM pmtest").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray)
    End Sub

    <Test, Timeout(60000)>
    Public Sub UnreachableDsnTurnsDatabaseLoggingOffAndTheDaemonRuns()
        ' A DSN that cannot be opened.
        Dim log As String = Start("NoSuchDsn")
        Assert.IsFalse(gInfo.Log2Database)
        StringAssert.DoesNotContain("Log to database is enabled", log)
        Assert.IsTrue(gStopped, "the main loop ran to its end")
    End Sub
End Class
