' Holds the program's settings and fixed product constants in one mutable object whose members are
' visible only inside its assembly. Licensing names, dongle indices and update locations sit in
' read-only properties backed by initialized fields. SMTP, database, logging and scheduling
' settings have read-write properties that other code in the assembly fills in and reads back.
' Default folders are derived from the entry assembly's folder when an instance is constructed. No
' setter validates its input, so every value is stored exactly as given, and the log file name is
' rebuilt from the log folder, short product name and current date on every read.
Namespace Configuration_Manager
''' <summary>
''' Marked ComVisible(False) so COM clients cannot see the type even if the assembly is registered
''' for COM. Each instance carries its own copy of every setting, so a change reaches only code that
''' shares the same instance.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Public Class ProductInfo

    ''' <summary>
    ''' The initializer is the only assignment and isTrial only reads this field, so isTrial always
    ''' returns False.
    ''' </summary>
    Private lTrial As Boolean = False
    ''' <summary>
    ''' Likewise, the initializer is the only assignment, so isBeta always returns False.
    ''' </summary>
    Private lBeta As Boolean = False
    ''' <summary>
    ''' The fields from here through lLicExe have no setters, so they keep their initial values for
    ''' the life of the instance.
    ''' </summary>
    Private lExpiration As String = ("Expiration")
    Private lPlkey As String = ("PLKEY")
    Private lDongleIndex As Integer = 6
    Private lDongleIndexICTV As Integer = 10
    Private lCompany As String = ("Examplesoft")
    Private lProductName As String = ("MailDaemon")
    Private lProductNameShort As String = ("MailDaemon")
    Private lLicExt As String = (".lic")
    Private lLicExe As String = ("lCreator.exe")
    ''' <summary>
    ''' Evaluated once per instance as the entry assembly's folder plus dbroot, which requires an
    ''' entry assembly to exist. Database is read-only, so this folder cannot be changed afterwards.
    ''' </summary>
    Private lDBpath As String = (System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location) & ("\dbroot"))
    Private lWebUpdatePath As String = ("http://www.updates.example/maildaemon.auto")
    Private lWebUpdateCheck As String = ("http://www.updates.example/maildaemon.auto/ver.txt")
    ''' <summary>
    ''' lWebUpdateUrl, lWebUpdateVersion and lLogName have no initializer, so they read as Nothing
    ''' until their setters run.
    ''' </summary>
    Private lWebUpdateUrl As String
    Private lWebUpdateVersion As String
    Private lLogName As String
    ''' <summary>
    ''' Ends with a backslash because logfile appends the file name directly. A LogDir set without
    ''' the trailing separator makes the name run into the folder, for example C:\logs plus the name
    ''' becomes C:\logsName_yyyy-MM-dd.log.
    ''' </summary>
    Private lLogDir As String = (System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location) & ("\logs\"))
    Private lEnableLogging As Boolean = True
    Private lVerboseLogging As Boolean = True
    Private lLog2Database As Boolean = False
    ''' <summary>
    ''' The four DSN fields have no initializer and stay Nothing until their properties are set.
    ''' </summary>
    Private lDSNname As String
    Private lDSNuid As String
    Private lDSNpwd As String
    Private lDSNdb As String
    Private lPollingInterval As Integer = 300
    ''' <summary>
    ''' Seven characters by default, all '1'. The setter accepts any string without checking its
    ''' length or characters.
    ''' </summary>
    Private lValidRunDays As String = ("1111111")
    ''' <summary>
    ''' Twenty-four '0' characters by default, stored and returned exactly as given.
    ''' </summary>
    Private lValidRunHours As String = ("000000000000000000000000")
    Private lLogTable As String = ("MailDaemon")
    Private lPurgeTable As Boolean = False
    Private lPurgeDays As Integer = 30
    Private lWordPath As String = ""
    Private lSMTP1server As String = ""
    Private lSMTP1username As String = ""
    Private lSMTP1password As String = ""
    ''' <summary>
    ''' Ports are kept as strings, and neither port setter checks that the value is numeric.
    ''' </summary>
    Private lSMTP1port As String = ("25")
    Private lSMTP2server As String = ""
    Private lSMTP2username As String = ""
    Private lSMTP2password As String = ""
    ''' <summary>
    ''' The integer 25 is implicitly converted to the string "25", so this default matches
    ''' lSMTP1port.
    ''' </summary>
    Private lSMTP2port As String = 25
    ''' <summary>
    ''' A bare name with no folder part, which TempDir returns unchanged.
    ''' </summary>
    Private lTempDir As String = ("temp")
    ''' <summary>
    ''' A plain field rather than a property, so any code in the assembly can change it directly. It
    ''' starts False.
    ''' </summary>
    Friend ForceDeliveryDownload As Boolean = False

    Friend Property TempDir() As String
        Get
            Return lTempDir
        End Get
        Set(ByVal Value As String)
            lTempDir = Value
        End Set
    End Property
    Friend Property SMTP1server() As String
        Get
            Return lSMTP1server
        End Get
        Set(ByVal Value As String)
            lSMTP1server = Value
        End Set
    End Property
    Friend Property SMTP1username() As String
        Get
            Return lSMTP1username
        End Get
        Set(ByVal Value As String)
            lSMTP1username = Value
        End Set
    End Property
    Friend Property SMTP1password() As String
        Get
            Return lSMTP1password
        End Get
        Set(ByVal Value As String)
            lSMTP1password = Value
        End Set
    End Property
    Friend Property SMTP1port() As String
        Get
            Return lSMTP1port
        End Get
        Set(ByVal Value As String)
            lSMTP1port = Value
        End Set
    End Property

    Friend Property SMTP2server() As String
        Get
            Return lSMTP2server
        End Get
        Set(ByVal Value As String)
            lSMTP2server = Value
        End Set
    End Property
    Friend Property SMTP2username() As String
        Get
            Return lSMTP2username
        End Get
        Set(ByVal Value As String)
            lSMTP2username = Value
        End Set
    End Property
    Friend Property SMTP2password() As String
        Get
            Return lSMTP2password
        End Get
        Set(ByVal Value As String)
            lSMTP2password = Value
        End Set
    End Property
    Friend Property SMTP2port() As String
        Get
            Return lSMTP2port
        End Get
        Set(ByVal Value As String)
            lSMTP2port = Value
        End Set
    End Property

#Region "Beta Properties"
    ''' <summary>
    ''' WebUpdateVersion and WebUpdateUrl are the only update members with setters. WebUpdateCheck
    ''' and WebUpdatePath always return their initial values.
    ''' </summary>
    Friend Property WebUpdateVersion() As String
        Get
            Return lWebUpdateVersion
        End Get
        Set(ByVal Value As String)
            lWebUpdateVersion = Value
        End Set
    End Property
    Friend ReadOnly Property WebUpdateCheck() As String
        Get
            Return lWebUpdateCheck
        End Get
    End Property
    Friend Property WebUpdateUrl() As String
        Get
            Return lWebUpdateUrl
        End Get
        Set(ByVal Value As String)
            lWebUpdateUrl = Value
        End Set
    End Property
    Friend ReadOnly Property WebUpdatePath() As String
        Get
            Return lWebUpdatePath
        End Get
    End Property
    Friend ReadOnly Property isTrial() As Boolean
        Get
            Return (lTrial)
        End Get
    End Property
#End Region

#Region "Logging & Database"
    Friend Property DSNdb() As String
        Get
            ' Assigning to the property name sets the getter's implicit return value, which has
            ' the same effect as Return. The getters in this region use that form.
            DSNdb = lDSNdb
        End Get
        Set(ByVal Value As String)
            lDSNdb = Value
        End Set
    End Property
    Friend Property DSNpwd() As String
        Get
            DSNpwd = lDSNpwd
        End Get
        Set(ByVal Value As String)
            lDSNpwd = Value
        End Set
    End Property
    Friend Property DSNuid() As String
        Get
            DSNuid = lDSNuid
        End Get
        Set(ByVal Value As String)
            lDSNuid = Value
        End Set
    End Property
    Friend Property DSNname() As String
        Get
            DSNname = lDSNname
        End Get
        Set(ByVal Value As String)
            lDSNname = Value
        End Set
    End Property
    Friend Property Log2Database() As Boolean
        Get
            Log2Database = lLog2Database
        End Get
        Set(ByVal Value As Boolean)
            lLog2Database = Value
        End Set
    End Property
    Friend Property EnableLogging() As Boolean
        Get
            EnableLogging = lEnableLogging
        End Get
        Set(ByVal Value As Boolean)
            lEnableLogging = Value
        End Set
    End Property
    Friend Property VerboseLogging() As Boolean
        Get
            VerboseLogging = lVerboseLogging
        End Get
        Set(ByVal Value As Boolean)
            lVerboseLogging = Value
        End Set
    End Property
    Friend ReadOnly Property Database() As String
        Get
            ' Returns lDBpath as fixed at construction, with no way to redirect it through this
            ' class.
            Database = lDBpath
        End Get
    End Property
    ''' <summary>
    ''' Accepted as given, including zero or negative values. Nothing in this class links it to
    ''' PurgeTable.
    ''' </summary>
    Friend Property PurgeDays() As Integer
        Get
            PurgeDays = lPurgeDays
        End Get
        Set(ByVal Value As Integer)
            lPurgeDays = Value
        End Set
    End Property
    Friend Property PurgeTable() As Boolean
        Get
            PurgeTable = lPurgeTable
        End Get
        Set(ByVal Value As Boolean)
            lPurgeTable = Value
        End Set
    End Property
    Friend Property LogTable() As String
        Get
            LogTable = lLogTable
        End Get
        Set(ByVal Value As String)
            lLogTable = Value
        End Set
    End Property

    Friend Property ValidRunHours() As String
        Get
            ValidRunHours = lValidRunHours
        End Get
        Set(ByVal Value As String)
            lValidRunHours = Value
        End Set
    End Property
    Friend Property ValidRunDays() As String
        Get
            ValidRunDays = lValidRunDays
        End Get
        Set(ByVal Value As String)
            lValidRunDays = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 300, and the setter accepts any Integer, including zero or negative values.
    ''' </summary>
    Friend Property PollingInterval() As Integer
        Get
            PollingInterval = lPollingInterval
        End Get
        Set(ByVal Value As Integer)
            lPollingInterval = Value
        End Set
    End Property

#End Region

    Friend ReadOnly Property isBeta() As Boolean
        Get
            Return lBeta
        End Get
    End Property
    Friend ReadOnly Property Expiration() As String
        Get
            Return lExpiration
        End Get
    End Property
    Friend ReadOnly Property PLKEY() As String
        Get
            Return lPlkey
        End Get
    End Property
    Friend ReadOnly Property DongleIndex() As Integer
        Get
            Return lDongleIndex
        End Get
    End Property
    Friend ReadOnly Property DongleIndexICTV() As Integer
        Get
            Return lDongleIndexICTV
        End Get
    End Property
    Friend ReadOnly Property Company() As String
        Get
            Return lCompany
        End Get
    End Property
    Friend ReadOnly Property ProductName() As String
        Get
            Return lProductName
        End Get
    End Property
    Friend ReadOnly Property ProductNameShort() As String
        Get
            Return lProductNameShort
        End Get
    End Property
    Friend ReadOnly Property LicExt() As String
        Get
            Return lLicExt
        End Get
    End Property
    Friend ReadOnly Property LicExe() As String
        Get
            Return lLicExe
        End Get
    End Property
    Friend Property LogName() As String
        Get
            Return lLogName
        End Get
        Set(ByVal Value As String)
            lLogName = Value
        End Set
    End Property
    ''' <summary>
    ''' The SELECT statements of the settings (LOC), mailbox (BOX) and task (TSK) tables.
    ''' </summary>
    Friend ReadOnly Property LocTable() As String
        Get
            ' Each of these getters returns a constant query that selects every column, so column
            ' order follows the table definition.
            Return "SELECT * FROM LOC"
        End Get
    End Property
    Friend ReadOnly Property BoxTable() As String
        Get
            Return "SELECT * FROM BOX"
        End Get
    End Property
    Friend ReadOnly Property TaskTable() As String
        Get
            Return "SELECT * FROM TSK"
        End Get
    End Property
    ''' <summary>
    ''' Today's log file: LogDir\ProductNameShort_yyyy-MM-dd.log.
    ''' </summary>
    Friend ReadOnly Property logfile() As String
        Get
            ' Recomputed on every read from the local clock, so reads before and after midnight
            ' return different names. Callers that cache the result keep writing to the earlier
            ' day's file.
            Return lLogDir & "" & lProductNameShort & "_" & Date.Now.ToString("yyyy-MM-dd") & ".log"
        End Get
    End Property
    Friend Property LogDir() As String
        Get
            Return lLogDir
        End Get
        Set(ByVal Value As String)
            lLogDir = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, unlike lLogName, so a length check works
    ''' before any setter has run.
    ''' </summary>
    Friend Property WordPath() As String
        Get
            Return lWordPath
        End Get
        Set(ByVal Value As String)
            lWordPath = Value
        End Set
    End Property

End Class
End Namespace
