' Holds one mailbox entry's name, profile and version text; only the version has a preset default.
Option Strict Off
Option Explicit On

Imports MailDaemonManager.PathHelper

Namespace Configuration_Manager
<System.Runtime.InteropServices.ComVisible(False)> _
Friend NotInheritable Class Mailbox
	'Mailbox
	Public strName As String
	Public strOutlookProfile As String
    Public strVersion As String = AddQueue(9401)
End Class
End Namespace
