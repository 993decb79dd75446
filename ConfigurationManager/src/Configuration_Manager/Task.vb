Option Strict Off
Option Explicit On

Imports MailDaemonManager.PathHelper

Namespace Configuration_Manager
''' <summary>
''' Settings for one task. The field initialisers are the values a new task starts with.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend NotInheritable Class Task
	Public strName As String ' No Quotes
	Public strMailbox As String
	''' <summary>
	''' Boolean despite the int prefix, while intMove2Error, intNotifyFailOnError and the
	''' intICTVnotify fields are Integer.
	''' </summary>
	Public intEnabled As Boolean
	Public intProcessed As Long
	Public intErrors As Long
	
	' Error Management
	Public strErrorFolder As String
	Public intMove2Error As Integer
	Public strErrorCategory As String
	
	' Inbox Rules
	Public strInboxOption As String = AddQueue(9410) ' Append,Create,Move,None
	Public strInboxFolder As String
	Public intUnreadMailOnly As Boolean = True
	Public intAutoDeleteMessage As Boolean = False
	Public intMarkAsRead As Boolean = True ' Boolean
	Public intUseReceivedTime As Boolean = False ' Boolean
	Public strReceivedTimeValue As String = AddQueue(9425) 'Time Duration as string
	
	
	' Email Filters
	Public strFilterSenderName As String ' No Quotes
	Public strFilterAddress As String ' No Quotes
	Public strFilterSubject As String = AddQueue(9428) ' No Quotes
	Public strFilterAttachments As String ' Comma seperated extensions
	Public intFiltersCS As Boolean = True ' Filters Case Sensitive
	
	' Run Criteria
	Public strValidRunDays As String = AddQueue(627) ' Comma Seperated days of week
	''' <summary>
	''' Example of the format: "8:00-17:30,20:00-22:00".
	''' </summary>
	Public strValidRunHours As String = AddQueue(642) ' [0-24]:[0-59]-[0-24]:[0-59] Seperated by commas
	
	' Export Information
	Public intDoExport As Boolean = False
	Public strOutputDirectory As String ' Quotes
	Public intCreateDirectory As Boolean = True
	Public intSaveAttachments As Boolean = False
	Public intNumberAttachments As Boolean = False
	Public intExportAttachmentsToOutputDir As Boolean = False
	''' <summary>
	''' The number selects the format. Keep the 1, 2 and 3 meanings in step with whatever reads this
	''' field.
	''' </summary>
	Public intExportType As Integer = 0 ' would be the default value; other option is 1 = Outlook Format (*.msg), 2 = HTML, and 3 = Rich Text Format (*.rtf)
	Public strExportFilename As String
	Public intExportNumberFiles As Boolean = False ' number 01 to 99 in filename
	Public intExportSaveMetaInfo As Boolean = False ' write meta info to a file
	Public strExportMetaInfoFile As String ' filename
	Public intExportContent As Boolean = True ' save message as text
	
	' Copy
	Public intDoCopy As Boolean = False
	Public strCopyFolders As String ' No Quotes, comma seperated
	Public intCopyAutoCreate As Boolean = True
	Public strCopyCategory As String
	
	' Forward
	Public intDoForward As Boolean = False ' Boolean
	Public strForwardRecipients As String ' comma seperated e-mails
	''' <summary>
	''' This default is shared by strNotifyMailOption and strICTVmailOption.
	''' </summary>
	Public strForwardMailOption As String = AddQueue(9431) ' Select from Name box or enter new Name/e-mail
	Public strForwardMailName As String
	Public strForwardMailAddress As String
	
	' Notify
	Public intDoNotify As Boolean = False ' Boolean
    ''' <summary>
    ''' Separated by colons, while strForwardRecipients uses commas. Split each with its own
    ''' separator.
    ''' </summary>
    Public strNotifyRecipients As String ' Colon (`:`) delimited emails
    Public strNotifySubject As String ' No quotes
    Public strNotifyMessageText As String ' No quotes
	Public strNotifyAttachment As String ' No Quotes
	Public intNotifyFailOnError As Integer
	Public strNotifyMailOption As String = AddQueue(9431) ' From Copy
	Public strNotifyMailName As String
	Public strNotifyMailAddress As String
	
	' Move
	Public intDoMove As Boolean = False
	Public strOutputFolder As String
	Public intMoveAutoCreate As Boolean = True
	Public strMoveCategory As String
	
	' IMPORT db file and export to csv....
	Public intDoPRIROLOR As Boolean = False
	Public strPRIROLORDatabaseTarget As String ' Database target source
	Public strPRIROLORFileFormats As String = AddQueue(9446) ' fileFormats that should be extracted and imported
	Public strPRIROLORDescriptionRE As String = AddQueue(9497) ' Description that should be excluded
	Public strPRIROLOROutputDirectory As String ' OutputDirecotry for export
	Public strICTVsite As String ' Site name
    Public intICTVnotify As Integer = 0 ' send report messages
    Public strICTVnotifyMessageSubject As String 'failing
    Public strICTVnotifyMessage As String 'faling
    Public intICTVnotifySucces As Integer = 0 'send succes report
    Public strICTVnotifyMessageSuccesSubject As String 'succeding
    Public strICTVnotifyMessageSucces As String 'succeding
    Public strICTVmailOption As String = AddQueue(9431) ' From Copy
    Public strICTVmailName As String = ""
    Public strICTVmailAddress As String = ""
    ''' <summary>
    ''' A string code, 0 to 2 as listed, not an Integer.
    ''' </summary>
    Public strICTVexportOption As String = AddQueue(3937) '0 files, 1 buildin DB , 2 File specified
End Class
End Namespace
