Imports Outlook = Microsoft.Office.Interop.Outlook
''' <summary>
''' Waits for the send/receive that Utils.DeliverNow started to finish, that is for the Outbox of
''' the logged-on session to be empty, checking every 250 ms for at most maxSyncTimeout seconds.
''' </summary>
Friend Class OutlookSync
    Friend Function DoSync() As Boolean
        On Error GoTo Failed
        Dim dtTimeout As Date = Date.Now.AddSeconds(maxSyncTimeout)
        Dim oOutbox As Outlook.MAPIFolder = oNs.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderOutbox)
        While oOutbox.Items.Count > 0
            If Date.Now >= dtTimeout Then Return False
            Threading.Thread.Sleep(250)
        End While
        Return True
Failed:
        LogMessage("Error waiting for Outlook send/receive: " & Err.Description, "E")
        Return False
    End Function
End Class
