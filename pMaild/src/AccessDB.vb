' Runs SQL statements against the Jet database file named by gInfo.Database through one shared
' connection, so Open must come before Query and Close.
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)> _
Class AccessDB

    Dim dbCon As OleDb.OleDbConnection

    Friend Sub Open()
        dbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + gInfo.Database)
        dbCon.Open()
    End Sub

    Friend Sub Close()
        dbCon.Close()
        dbCon.Dispose()
    End Sub

    Friend Sub Query(ByVal sqlQuery As String)
        Dim dbCmd As OleDbCommand

        dbCmd = New OleDbCommand(sqlQuery, dbCon)
        ' The statement is executed without reading any rows back, so this method suits statements
        ' that change data rather than ones that fetch it.
        dbCmd.ExecuteNonQuery()

        dbCmd.Dispose()
    End Sub

End Class
