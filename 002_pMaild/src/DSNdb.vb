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
        ' Column 2 of the ODBC "Tables" schema is TABLE_NAME; the match is exact.
        For Each dbRow As DataRow In dbCon.GetSchema("Tables").Rows
            If dbRow(2).ToString = strTable Then Return True
        Next
ErrOccured:
        Return False
    End Function

    Friend Function Query(ByVal strSQL As String) As String
        Try
            dbRead = New OdbcCommand(strSQL, dbCon).ExecuteReader()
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
