Imports System.Data.Odbc
''' <summary>
''' The log database, reached through an ODBC data source name. Open reports failure by its result;
''' Query returns gcDatabaseOK or the error text and keeps the reader of the last statement for
''' Read.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DSNdb
    Dim dbCon As OdbcConnection
    Dim dbRead As OdbcDataReader

    Friend Function Open(ByVal strDSN As String, ByVal strUID As String, ByVal strPWD As String, ByVal strDB As String) As Boolean
        Try
            dbCon = New OdbcConnection("DSN=" & strDSN & ";UID=" & strUID & ";PWD=" & strPWD & ";DATABASE=" & strDB)
            dbCon.Open()
        Catch
            Return False
        End Try
        Return True
    End Function

    Friend Sub Close()
        ' Errors are ignored so Close can follow a failed Open.
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
    End Sub

    Friend Function TableExists(ByVal strTable As String) As Boolean
        On Error GoTo ErrOccured
        ' Mono's ODBC provider lacks GetSchema, so the tables of the current database come from
        ' INFORMATION_SCHEMA. Column 2 is TABLE_NAME; the match is exact.
        Query("SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_SCHEMA = ?", dbCon.Database)
        While dbRead.Read
            If dbRead(2).ToString = strTable Then Return True
        End While
ErrOccured:
        Return False
    End Function

    Friend Function Query(ByVal strSQL As String, ByVal ParamArray values() As Object) As String
        Try
            Dim dbCmd As New OdbcCommand(strSQL, dbCon)
            ' Each value fills the next ? of strSQL.
            For Each value As Object In values
                dbCmd.Parameters.AddWithValue("", value)
            Next
            dbRead = dbCmd.ExecuteReader()
        Catch ex As Exception
            Return ex.Message
        End Try
        Return gcDatabaseOK
    End Function

    Friend Sub QueryNoError(ByVal strSQL As String)
        Query(strSQL)
    End Sub

    Friend Function Read() As OdbcDataReader
        Return dbRead
    End Function
End Class
