' Stand-in for the string-table reader. The code hides many of its strings and resources behind
' AddQueue(offset) lookups into an embedded table; that table is hidden and by the project's rule
' is neither decoded nor replaced, so every lookup answers String.Empty.
Namespace MailDaemonManager
Friend Module PathHelper
    Friend Function AddQueue(ByVal offset As Integer) As String
        Return String.Empty
    End Function
End Module
End Namespace
