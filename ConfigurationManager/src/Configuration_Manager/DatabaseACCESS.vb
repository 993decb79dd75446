' Wraps one ODBC connection to the database file set through Database, running SQL text and
' keeping the outcome of the last call in fields for callers to read. Open builds the connection
' and must succeed before Query, Query2 or the schema properties are used, since dbCon is Nothing
' until then. Query and Query2 each feed their own reader, read back through Read and Read2, while
' the non-query flag, affected count, duration and error text are shared by both. Methods report
' failure as False and leave the exception text in ErrorMessage.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports MailDaemonManager.PathHelper

Namespace Configuration_Manager
<System.Runtime.InteropServices.ComVisible(False)> _
Friend NotInheritable Class DatabaseACCESS
	
	''' <summary>
	''' Replaced on every Open; the previous connection is disposed first, so any object taken from
	''' Connection before then refers to a disposed connection.
	''' </summary>
	Private WithEvents dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    ''' <summary>
    ''' Second reader, paired with lReadOpen2, so a Query2 call never closes the reader that Query
    ''' handed out.
    ''' </summary>
    Private dbRead2 As OdbcDataReader
	
	''' <summary>
	''' Connection timeout is only applied inside Open, so changing ConnectionTimeout affects the
	''' next Open; query timeout is applied to each command built after the change.
	''' </summary>
	Private dbConnectTimeout As Integer = 30
	Private dbQueryTimeout As Integer = 300
	
	Private lOpen As Boolean = False
	Private lMDB As String = ""
	
	''' <summary>
	''' Set on failure only and never cleared, so after a later success it still holds the last
	''' failure's text.
	''' </summary>
	Private lErrorMessage As String = ""
	''' <summary>
	''' Only updated by non-query statements; after a reader query it still holds the count from the
	''' earlier non-query.
	''' </summary>
	Private lAffectedRecords As Integer = 0
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
	
	Private lReadOpen As Boolean = False
    Private lReadOpen2 As Boolean = False
	
	
    Public ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
                Exit Property
            End If

            ' The restriction array follows the ODBC Columns order of catalog, schema, table and
            ' column, so only the table slot filters; an empty name skips filtering and returns
            ' every column.
            SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
        End Get
    End Property
    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property
    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lMDB = Value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property
	
	Public Function Open() As Boolean
		Try
			lReadOpen = False
            lReadOpen2 = False
			lLastTimeDuration = 0
			Dim lStart As Date = Now()
			If dbCon IsNot Nothing Then
				lOpen = False
				dbCon.Dispose()
			End If
			' The connection string is the file name set through Database placed between two fixed
			' parts.
			dbCon = New OdbcConnection(AddQueue(9518) & lMDB & AddQueue(9609))
			dbCon.ConnectionTimeout = dbConnectTimeout
			dbCon.Open()
			Dim lDuration As TimeSpan = Now().Subtract(lStart)
			' Elapsed milliseconds are built from the span's parts, so 1 minute 2.5 seconds gives
			' 60000 + 2000 + 500 = 62500.
			lLastTimeDuration = lDuration.Minutes * 60000 + lDuration.Seconds * 1000 + lDuration.Milliseconds
		Catch ex As Exception
			lErrorMessage = ex.Message
			Return False
		End Try
		
		lOpen = True
		Return True
		
	End Function
	
    Public Function Query(ByVal sqlQuery As String) As Boolean
        ' query the database
        Try
            lLastTimeDuration = 0
            Dim lStart As Date = Now()
            Dim dbCommand As New OdbcCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout
            ' The earlier reader from this method is closed before a new statement runs.
            If lReadOpen Then
                dbRead.Close()
            End If

            ' SQL text matching this pattern runs as a non-query and sets AffectedRecords;
            ' anything else opens a reader read back through Read.
            If Text.RegularExpressions.Regex.IsMatch(sqlQuery, AddQueue(9612)) Then
                lIsNonquery = True
                lAffectedRecords = dbCommand.ExecuteNonQuery()
                lReadOpen = False
            Else
                lIsNonquery = False
                dbRead = dbCommand.ExecuteReader
                lReadOpen = True
            End If

            Dim lDuration As TimeSpan = Now().Subtract(lStart)
            lLastTimeDuration = lDuration.Minutes * 60000 + lDuration.Seconds * 1000 + lDuration.Milliseconds
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Gives back whatever reader the last reader query left, which is Nothing before any such
    ''' query and may already be closed.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Read = dbRead
    End Function
    
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        ' query the database
        Try
            lLastTimeDuration = 0
            Dim lStart As Date = Now()
            Dim dbCommand As New OdbcCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout
            If lReadOpen2 Then
                dbRead2.Close()
            End If

            If Text.RegularExpressions.Regex.IsMatch(sqlQuery, AddQueue(9612)) Then
                lIsNonquery = True
                lAffectedRecords = dbCommand.ExecuteNonQuery()
                lReadOpen2 = False
            Else
                lIsNonquery = False
                dbRead2 = dbCommand.ExecuteReader
                lReadOpen2 = True
            End If

            Dim lDuration As TimeSpan = Now().Subtract(lStart)
            lLastTimeDuration = lDuration.Minutes * 60000 + lDuration.Seconds * 1000 + lDuration.Milliseconds
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    Public Function Read2() As OdbcDataReader
        Read2 = dbRead2
    End Function
    ''' <summary>
    ''' Resets the open flags without closing the readers, so the next Query or Query2 will not try
    ''' to close the old ones.
    ''' </summary>
    Public Sub Close()
        If dbCon IsNot Nothing Then dbCon.Close()
        lOpen = False
        lReadOpen = False
        lReadOpen2 = False
    End Sub

End Class
End Namespace
