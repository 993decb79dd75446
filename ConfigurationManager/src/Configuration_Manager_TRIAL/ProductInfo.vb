' Holds the product's fixed identity and licensing values together with the settings for web
' update, the DSN connection, logging, polling, run schedule and log-table purging, one set per
' instance. Read-only properties expose values fixed by field initializers. Read-write properties
' let callers overwrite settings, and the setters store values without validation. Each new
' instance starts from these defaults, so a change made on one instance is not seen by another.
Namespace Configuration_Manager_TRIAL
''' <summary>
''' ComVisible(False) keeps the class out of COM type libraries, so only .NET code can use it.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ProductInfo

    ''' <summary>
    ''' The trial and beta flags have no setters and are exposed only through isTrial and isBeta, so
    ''' changing them means editing these initializers.
    ''' </summary>
    Private lTrial As Boolean = False
    Private lBeta As Boolean = False
    Private lExpiration As String = "25-09-2008"
    Private lPlkey As String = "YOUR_LICENSE_KEY"
    Private lDongleIndex As Short = 6
    Private lCompany As String = "BranoNix"
    Private lProductName As String = "MailDaemon"
    Private lProductNameShort As String = "MailDaemon"
    Private lLicExt As String = "plp"
    Private lLicExe As String = "pLicMan.exe"
    ''' <summary>
    ''' This runs whenever an instance is created: a backslash and the fixed file name are appended
    ''' to the entry assembly's directory. For example, an executable in C:\App yields C:\App\
    ''' followed by that file name. Database exposes it read-only.
    ''' </summary>
    Private lDBpath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location) & "\MailDaemon.mdb"

    '//Web update settings
    Private lWebUpdatePath As String = "http://www.branonix.example/webupdate/webupdate_maildaemon.html"
    Private lWebUpdateCheck As String = "http://www.branonix.example/webupdate/webupdate_maildaemon_check.html"
    ''' <summary>
    ''' The web update URL and version have no initializer, so they stay Nothing until a caller sets
    ''' them, while the path and check addresses above are fixed and read-only.
    ''' </summary>
    Private lWebUpdateUrl As String
    Private lWebUpdateVersion As String

    '//DSN SQL settings
    Private lDSNname As String
    ''' <summary>
    ''' None of the four DSN fields has a default, so their getters return Nothing until they are
    ''' assigned.
    ''' </summary>
    Private lDSNuid As String
    Private lDSNpwd As String
    Private lDSNdb As String

    '//Logging settings
    Private lLogName As String
    ''' <summary>
    ''' The log folder is built by the same rule as the database path, with Logging appended, but
    ''' unlike Database it can be replaced through LogDir.
    ''' </summary>
    Private lLogDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location) & "\Logging"
    Private lEnableLogging As Boolean = True
    Private lVerboseLogging As Boolean = True
    Private lLog2Database As Boolean = False

    '//Poll Time - default to 5min (300 seconds)
    Private lPollingInterval As Short = 300

    '//Service Run Hours
    Private lValidRunDays As String = "1111111"
    ''' <summary>
    ''' The defaults are strings of seven and twenty-four characters, all '1'. The setters store any
    ''' string without checking its length or characters.
    ''' </summary>
    Private lValidRunHours As String = "111111111111111111111111"

    '//Table name
    Private lLogTable As String = "MAILDAEMONLOG"
    Private lPurgeTable As Boolean = False
    ''' <summary>
    ''' The setter stores any Short value for the day count unchecked, and the default is 30.
    ''' </summary>
    Private lPurgeDays As Short = 30


#Region " Product Information "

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
            Return lTrial
        End Get
    End Property

    Friend Property DSNdb() As String
        Get
            ' Getters from here on assign the field to the property name instead of using Return,
            ' and both forms hand back the field's current value.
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
            Database = lDBpath
        End Get

    End Property
    Friend Property PurgeDays() As Short
        Get
            PurgeDays = lPurgeDays
        End Get
        Set(ByVal Value As Short)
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

    Friend Property PollingInterval() As Short
        Get
            PollingInterval = lPollingInterval
        End Get
        Set(ByVal Value As Short)
            lPollingInterval = Value
        End Set
    End Property

    '//Check if this is a beta version
    Friend ReadOnly Property isBeta() As Boolean
        Get
            isBeta = lBeta
        End Get
    End Property
    '//Expiration date
    Friend ReadOnly Property Expiration() As String
        Get
            ' The expiration is returned as raw text rather than a Date, so any comparison
            ' requires the caller to parse it.
            Expiration = lExpiration
        End Get
    End Property
    '//Specify the save key
    Friend ReadOnly Property PLKEY() As String
        Get
            PLKEY = lPlkey
        End Get
    End Property
    '//Specify the Dongle device index
    Friend ReadOnly Property DongleIndex() As Short
        Get
            DongleIndex = lDongleIndex
        End Get

    End Property
    '//Specify company
    Friend ReadOnly Property Company() As String
        Get
            Company = lCompany
        End Get

    End Property
    '//Specify the product name
    Friend ReadOnly Property ProductName() As String
        Get
            ProductName = lProductName
        End Get
    End Property
    Friend ReadOnly Property ProductNameShort() As String
        Get
            ProductNameShort = lProductNameShort
        End Get
    End Property
    '//Specify the license file extension
    Friend ReadOnly Property LicExt() As String
        Get
            LicExt = lLicExt
        End Get
    End Property
    '//Specify the license executable
    Friend ReadOnly Property LicExe() As String
        Get
            LicExe = lLicExe
        End Get
    End Property

    ''' <summary>
    ''' LogName has no default and returns Nothing until set.
    ''' </summary>
    Friend Property LogName() As String
        Get
            LogName = lLogName
        End Get
        Set(ByVal Value As String)
            lLogName = Value
        End Set
    End Property
    Friend Property LogDir() As String
        Get
            LogDir = lLogDir
        End Get
        Set(ByVal Value As String)
            ' Setting LogDir only stores the string, and nothing here creates the folder or checks
            ' that it exists.
            lLogDir = Value
        End Set
    End Property

#End Region

End Class
End Namespace
