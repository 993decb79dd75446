' Wraps one ODBC connection to run SQL text and hand back results through up to two independent
' data readers. Callers set DataSource, Username, Password and Database, and optionally the
' timeouts, then call Open, which builds the connection string and replaces any earlier
' connection. Query and Query2 each run one statement on that connection and choose
' ExecuteNonQuery or ExecuteReader from the statement text; Read or Read2 then returns the
' matching reader. Both query paths write the same status fields, so isNonQuery, AffectedRecords,
' LastDuration and ErrorMessage reflect whichever call ran last. Failures are reported by a False
' return with the exception message stored, not by throwing.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

Namespace Configuration_Manager
<System.Runtime.InteropServices.ComVisible(False)> _
Friend NotInheritable Class DatabaseODBC
    ' ************************************************************************************************
    ' * Begin Private Declarations

    Private WithEvents dbCon As OdbcConnection
    ''' <summary>
    ''' Filled by Query and returned by Read, while Query2 and Read2 use dbRead2, so two result sets
    ''' can be walked side by side on one connection.
    ''' </summary>
    Private dbRead As OdbcDataReader
    Private dbRead2 As OdbcDataReader
    Private dbTrans As OdbcTransaction

    ''' <summary>
    ''' Seconds, applied only inside Open, so a change made after Open takes effect at the next
    ''' Open.
    ''' </summary>
    Private dbConnectTimeout As Integer = 30
    ''' <summary>
    ''' Seconds, copied onto each command that Query or Query2 creates.
    ''' </summary>
    Private dbQueryTimeout As Integer = 300

    ''' <summary>
    ''' Open clears this first and sets it True only after the connection opens without error, so a
    ''' failed reopen leaves it False.
    ''' </summary>
    Private lOpen As Boolean = False

    Private lDataSource As String = ""
    Private lUsername As String = ""
    Private lPassword As String = ""
    Private lDatabase As String = ""

    ''' <summary>
    ''' Successful calls do not clear this, so it is only meaningful right after a False return.
    ''' </summary>
    Private lErrorMessage As String = ""
    Private lAffectedRecords As Integer = 0
    Private lIsNonquery As Boolean

    Private lReadOpen As Boolean = False
    Private lReadOpen2 As Boolean = False

    ' * End Private Declarations
    ' ************************************************************************************************

#Region "Public Properties"
    Public ReadOnly Property LastDuration As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    Private lLastTimeDuration As Integer

    Public ReadOnly Property isNonQuery As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Reads from the live connection, so Open must have run first because dbCon is Nothing until
    ''' then.
    ''' </summary>
    Public ReadOnly Property SchemaTables As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Else
                ' The restriction slots are catalog, schema, table and column, and only the table
                ' slot is set.
                Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource As String
        Set(value As String)
            lDataSource = value
        End Set
    End Property

    Public WriteOnly Property Username As String
        Set(value As String)
            lUsername = value
        End Set
    End Property

    Public WriteOnly Property Password As String
        Set(value As String)
            lPassword = value
        End Set
    End Property

    Public WriteOnly Property Database As String
        Set(value As String)
            lDatabase = value
        End Set
    End Property

    Public ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Each call builds a fresh connection rather than reusing the old one.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            ' Sikre ophævelse
            Me.lReadOpen = False
            lOpen = False
            lLastTimeDuration = 0

            Dim dStarted As Date = Now

            ' An empty username, password or database is left out of the string entirely.
            Dim dbConnectionString As String = "DRIVER={MySQL ODBC 5.1 Driver};SERVER=" & lDataSource & ";"
            If lUsername <> "" Then
                dbConnectionString &= "UID=" & lUsername & ";"
            End If
            If lPassword <> "" Then dbConnectionString &= "PWD=" & lPassword & ";"
            If lDatabase <> "" Then dbConnectionString &= "DATABASE=" & lDatabase & ";"

            ' Open readers are closed before the old connection is closed.
            If dbCon IsNot Nothing Then
                If dbRead IsNot Nothing AndAlso Not dbRead.IsClosed Then dbRead.Close()
                If dbRead2 IsNot Nothing AndAlso Not dbRead2.IsClosed Then dbRead2.Close()
                dbCon.Close()
            End If
            dbCon = New OdbcConnection(dbConnectionString)
            ' This must be set before dbCon.Open for it to apply to this attempt.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()

            Dim dDuration As System.TimeSpan = Now.Subtract(dStarted)
            ' For example, 1 minute and 2.5 seconds gives 1*60000 + 2*1000 + 500 = 62500
            ' milliseconds.
            lLastTimeDuration = dDuration.Minutes * 60000 + dDuration.Seconds * 1000 + dDuration.Milliseconds

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    ''' <summary>
    ''' Returns False with ErrorMessage set if the statement fails or no connection has been opened.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' Any rows not yet read from the previous result set are lost once Query runs again.
            If dbRead IsNot Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            lLastTimeDuration = 0
            Dim dStarted As Date = Now

            Dim cmdCommand As New OdbcCommand(sqlQuery, dbCon)
            cmdCommand.CommandTimeout = dbQueryTimeout

            If lReadOpen Then
                dbRead.Close()
            End If

            ' The match is case-sensitive and finds the keywords as whole words anywhere in the text.
            ' Only uppercase keywords take the ExecuteNonQuery path; everything else opens a reader.
            If Regex.IsMatch(sqlQuery, "\b(INSERT|UPDATE|DELETE|CREATE|REPLACE)\b") Then
                lIsNonquery = True

                ' AffectedRecords changes only on this path, so after a reader query it still
                ' holds the count from the earlier non-query.
                lAffectedRecords = cmdCommand.ExecuteNonQuery
                Me.lReadOpen = False
            Else
                lIsNonquery = False

                ' After a non-query, dbRead still holds the earlier reader, now closed, so Read
                ' returns that closed reader or Nothing.
                dbRead = cmdCommand.ExecuteReader
                Me.lReadOpen = True
            End If

            Dim dDuration As System.TimeSpan = Now.Subtract(dStarted)
            lLastTimeDuration = dDuration.Minutes * 60000 + dDuration.Seconds * 1000 + dDuration.Milliseconds

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Follows the same steps as Query but uses dbRead2 and lReadOpen2, which leaves the first
    ''' reader open.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Try
            If dbRead2 IsNot Nothing Then
                If Not dbRead2.IsClosed Then
                    dbRead2.Close()
                End If
            End If

            lLastTimeDuration = 0
            Dim dStarted As Date = Now

            Dim cmdCommand As New OdbcCommand(sqlQuery, dbCon)
            cmdCommand.CommandTimeout = dbQueryTimeout

            If lReadOpen2 Then
                dbRead2.Close()
            End If

            If Regex.IsMatch(sqlQuery, "\b(INSERT|UPDATE|DELETE|CREATE|REPLACE)\b") Then
                lIsNonquery = True

                lAffectedRecords = cmdCommand.ExecuteNonQuery
                Me.lReadOpen2 = False
            Else
                lIsNonquery = False

                dbRead2 = cmdCommand.ExecuteReader
                Me.lReadOpen2 = True
            End If

            Dim dDuration As System.TimeSpan = Now.Subtract(dStarted)
            lLastTimeDuration = dDuration.Minutes * 60000 + dDuration.Seconds * 1000 + dDuration.Milliseconds

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The returned reader is closed by the next Query call, so callers must finish with it first.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Return dbRead
    End Function

    Public Function Read2() As OdbcDataReader
        Return dbRead2
    End Function
#End Region

End Class
End Namespace
