Imports System.Data.Odbc
''' <summary>
''' The Log Database page on the MariaDB server that .ci/run starts, through its DSN MailDaemonLog.
''' </summary>
<TestFixture>
Public Class LogDatabaseTests

    <Test>
    Public Sub RefreshShowsNewestFirstAndClearEmptiesTheTable()
        ' Builds its own two-row table through the same DSN the form uses. Dropping it first means
        ' every run starts from exactly these two rows.
        Using con As New OdbcConnection("DSN=MailDaemonLog;UID=maildaemon;PWD=maildaemon;DATABASE=maildaemon")
            con.Open()
            For Each sql As String In {"DROP TABLE IF EXISTS cmtest", "CREATE TABLE cmtest (fldDate DateTime, fldSubject VarChar(128))", "INSERT INTO cmtest VALUES ('2024-05-01 10:00:00', 'old'), ('2024-05-02 10:00:00', 'new')"}
                Call New OdbcCommand(sql, con).ExecuteNonQuery()
            Next
        End Using
        ' The form takes its connection and table from gInfo, so these must be set before
        ' DataLogRefresh. LogTable points it at the test table.
        gInfo.DSNname = "MailDaemonLog"
        gInfo.DSNuid = "maildaemon"
        gInfo.DSNpwd = "maildaemon"
        gInfo.DSNdb = "maildaemon"
        gInfo.LogTable = "cmtest"
        Dim f As Configuration_Manager_TRIAL.frmMain = Ui.MainForm
        ' Reads fldSubject from each row of the grid's bound table, in row order. It is a function
        ' so it reflects the grid after each later action.
        Dim shown As Func(Of Object()) = Function() CType(f.dgLog.DataSource, DataSet).Tables(f.dgLog.DataMember).Rows.Cast(Of DataRow).Select(Function(r) r("fldSubject")).ToArray
        Ui.Invoke(f, "DataLogRefresh")
        ' The row with the later fldDate is expected first.
        Assert.AreEqual({"new", "old"}, shown())
        ' The clear button asks first; Enter answers Yes.
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "Button1_Click", Nothing, EventArgs.Empty))
        Assert.IsEmpty(shown())
    End Sub
End Class
