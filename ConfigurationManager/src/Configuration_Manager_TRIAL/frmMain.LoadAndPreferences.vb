' Loads the main configuration form: it checks the beta expiry and the license at startup, may run
' a web update check at most once a week, and moves settings between the shared gInfo record and
' the form's controls. SetConfiguration copies gInfo into the controls. SaveConfiguration copies
' them back and stores run days and run hours as strings of "0" and "1" characters. The change
' handlers set the shared gChanged flag, SaveConfiguration clears it, and FormClosing reads it
' before the form may close. CheckWebUpdate downloads a small file to a fixed path, reads a
' version and an address from its first line, and deletes the file again.
Imports System.IO
Imports System.ServiceProcess.ServiceController

Namespace Configuration_Manager_TRIAL
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing bForce = True skips the beta, trial, opt-out, menu and seven-day checks, and makes
    ''' both the "no update" and the failure messages visible; automatic checks stay silent.
    ''' </summary>
    Private Sub CheckWebUpdate(Optional ByVal bForce As Boolean = False)
        On Error GoTo errorhandler

        If bForce = False Then
            ' These exits happen before the busy form is shown or anything is downloaded, so they
            ' need none of the cleanup at errorhandler.
            If gInfo.isBeta Or gInfo.isTrial Or GetSetting(gInfo.Company & "_" & gInfo.ProductName, "Config", "WebUpdate", "1") <> "1" Then Exit Sub
        End If

        Dim arrdata() As String
        Dim arrtype() As String
        Dim arrurl() As String

        If mnuHelpAutoCheck.Checked = True Or bForce = True Then
            If bForce = False Then
                ' On the first automatic run the current time is stored as LastCheck, so the
                ' seven-day test below fails and the first real check comes a week later.
                If GetSetting(gInfo.Company & "_" & gInfo.ProductName, "Config", "LastCheck", "") = "" Then
                    SaveSetting(gInfo.Company & "_" & gInfo.ProductName, "Config", "LastCheck", DateTime.Now.ToString)
                End If
                ' Whole days since LastCheck: a check 3 days ago exits here, one 7 or more days
                ' ago goes on to download.
                If DateDiff(DateInterval.Day, CDate(GetSetting(gInfo.Company & "_" & gInfo.ProductName, "Config", "LastCheck", DateTime.Now.ToString)), DateTime.Now) < 7 Then Exit Sub
            End If

            frmBusy.lbMessage.Text = "Checking for update..."
            frmBusy.lbMessage.Show()
            frmBusy.Show()
            frmBusy.Refresh()

            ' A leftover file from an earlier run is removed first, so the existence test after
            ' the download only sees a file that this call downloaded.
            If IO.File.Exists("c:\" & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate") Then IO.File.Delete("c:\" & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate")

            My.Computer.Network.DownloadFile(gInfo.WebUpdateCheck, "c:\" & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate")

            If IO.File.Exists("c:\" & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate") Then
                arrdata = System.IO.File.ReadAllLines("c:\" & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate")
                If arrdata.Length > 0 Then
                    arrtype = arrdata(0).Split("|"c)
                    arrurl = arrtype(0).Split(":"c)
                    gInfo.WebUpdateVersion = arrurl(1)
                    arrurl = Split(arrtype(1), "url:", -1, CompareMethod.Text)
                    gInfo.WebUpdateUrl = arrurl(1)

                    frmBusy.Dispose()

                    ' This is a plain string comparison, so any difference from the running
                    ' version opens the update dialog, not only a higher number.
                    If Application.ProductVersion <> gInfo.WebUpdateVersion Then
                        frmWebUpdate.ShowDialog()
                    Else
                        If bForce = True Then MessageBox.Show("There is no update available!", "No Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    ' LastCheck is only moved forward after a line has been read, so a failed
                    ' download is retried on the next start.
                    SaveSetting(gInfo.Company & "_" & gInfo.ProductName, "Config", "LastCheck", DateTime.Now.ToString)
                End If
            End If
        End If

' There is no Exit Sub above, so the success path also falls through to here. Err.Number is then
' 0, and only the cleanup runs.
errorhandler:
        ' The error values are copied first because the On Error statement below resets Err.
        Dim iError As Integer = Err.Number
        Dim sError As String = Err.Description
        On Error Resume Next

        frmBusy.Dispose()
        If bForce = True And iError <> 0 Then MessageBox.Show("The update check failed!" & vbCrLf & vbCrLf & sError, "Update Check", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        If IO.File.Exists("c:\" & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate") Then IO.File.Delete("c:\" & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate")
    End Sub

    ''' <summary>
    ''' The prompt is skipped when the status panel shows "RO". No closes without saving, and Cancel
    ''' keeps the form open.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If gChanged = True And StatusRW.Text <> "RO" Then
            Select Case MessageBox.Show("There are unsaved changes, save now?", "Unsaved Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    SaveSettings()
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If gInfo.isBeta = True Then
            ' A value of 0 or less means the expiry day is today or already past, and the form is
            ' disposed before any license check.
            If DateDiff("d", Now, CDate(gInfo.Expiration)) <= 0 Then
                MessageBox.Show("Beta-period has expired!", gInfo.Company & " " & gInfo.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Dispose()
                Exit Sub
            End If
        End If

        Dim Dongle As DongleCode = New DongleCode

        ' Full and trial builds both quit when CheckLicense returns False; only the message
        ' differs.
        If gInfo.isTrial = False Then
            If Dongle.CheckLicense() = False Then
                MessageBox.Show("No valid license detected! Program will quit!", "No Valid License", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Dispose()
                Exit Sub
            End If
        Else
            If Dongle.CheckLicense() = False Then
                MessageBox.Show("The trial-period of " & gInfo.ProductName & " has ended!", gInfo.Company & " " & gInfo.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Dispose()
                Exit Sub
            End If

            ' The marker value's name includes the product version, so each new version shows the
            ' welcome message once and later starts show the remaining days from
            ' Dongle.Expiration.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName, "Startup" & Application.ProductVersion, "") = "" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName, "Startup" & Application.ProductVersion, "1")
                MessageBox.Show("Welcome to the trial-version of " & gInfo.Company & " " & gInfo.ProductName & "!" & vbCrLf & vbCrLf & "Your 15-day trial-period starts now." & vbCrLf & vbCrLf & "The trial-version is limited to one Mailbox with one Task and a runtime of one hour each time the service is started!", "Welcome to " & gInfo.Company & " " & gInfo.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("There are " & CStr(Dongle.Expiration) & " day(s) left in the trial-period!", gInfo.Company & " " & gInfo.ProductName & " Trial", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        Dongle = Nothing

        ' Beta and trial builds hide the update menu and its separator and never start an
        ' automatic check.
        If gInfo.isBeta = True Or gInfo.isTrial = True Then
            mnuHelpWebUpdate.Visible = False
            ToolStripSeparator2.Visible = False
        Else
            ' The menu tick must be set before CheckWebUpdate runs, because that method tests
            ' mnuHelpAutoCheck.Checked.
            If GetSetting(gInfo.Company & "_" & gInfo.ProductName, "Config", "WebUpdate", "1") = "1" Then
                mnuHelpAutoCheck.Checked = True
            End If
            CheckWebUpdate()
        End If

        ' This runs only after all the license exits above, so a form that quit early never sets
        ' the help file path.
        myHelp.HelpNamespace = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\MailDaemon.chm"
    End Sub

    Private Sub cmdBrowseLogdir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseLogdir.Click
        On Error Resume Next

        With FolderBrowserDialog
            ' An empty directory box starts the dialog in the executable's folder. Writing the
            ' chosen path fires txtLogDirectory_TextChanged, which marks the settings as changed.
            If txtLogDirectory.Text <> "" Then
                .SelectedPath = txtLogDirectory.Text
            Else
                .SelectedPath = IO.Path.GetDirectoryName(Application.ExecutablePath)
            End If
            .Description = "Select directory to store logfiles..."
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtLogDirectory.Text = .SelectedPath
            End If
        End With
    End Sub


    Private Sub chkEnableLog2DB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableLog2DB.CheckedChanged
        ' Turning database logging off disables the whole group of connection fields. The settings
        ' are not cleared, so they come back when it is turned on again.
        gbDatabase.Enabled = chkEnableLog2DB.Checked
        gChanged = True
    End Sub

    Private Sub chkPurgeDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPurgeDB.CheckedChanged
        ' The purge-days box and its label are disabled while purging is off. Their value stays in
        ' place.
        txtPurgeDays.Enabled = chkPurgeDB.Checked
        lblPurgeDays.Enabled = chkPurgeDB.Checked
        gChanged = True
    End Sub

    Private Sub SetConfiguration()
        'sets the data that have been loaded in the gInfo datatype to the screen
        On Error Resume Next

        ' Setting a control here fires its changed handler whenever the value actually differs, so
        ' gChanged can be True after this method runs.
        With Me
            .chkEnableLogging.Checked = gInfo.EnableLogging
            .chkVerboseLogging.Checked = gInfo.VerboseLogging
            .txtLogDirectory.Text = gInfo.LogDir
            .txtPollingInterval.Text = CStr(gInfo.PollingInterval)

            ' Character n of ValidRunDays is day n, with Monday first: "1111100" checks Monday to
            ' Friday. Each one-character string is converted to Boolean, so "1" gives True and "0"
            ' gives False. A short or empty string fails the conversion, and Resume Next leaves
            ' that checkbox as it was.
            .chkMonday.Checked = Mid(gInfo.ValidRunDays, 1, 1)
            .chkTuesday.Checked = Mid(gInfo.ValidRunDays, 2, 1)
            .chkWednesday.Checked = Mid(gInfo.ValidRunDays, 3, 1)
            .chkThursday.Checked = Mid(gInfo.ValidRunDays, 4, 1)
            .chkFriday.Checked = Mid(gInfo.ValidRunDays, 5, 1)
            .chkSaturday.Checked = Mid(gInfo.ValidRunDays, 6, 1)
            .chkSunday.Checked = Mid(gInfo.ValidRunDays, 7, 1)

            ' Character n+1 of ValidRunHours is hour n, so the string has 24 positions, from hour
            ' 00 through hour 23.
            .chkVR00.Checked = Mid(gInfo.ValidRunHours, 1, 1)
            .chkVR01.Checked = Mid(gInfo.ValidRunHours, 2, 1)
            .chkVR02.Checked = Mid(gInfo.ValidRunHours, 3, 1)
            .chkVR03.Checked = Mid(gInfo.ValidRunHours, 4, 1)
            .chkVR04.Checked = Mid(gInfo.ValidRunHours, 5, 1)
            .chkVR05.Checked = Mid(gInfo.ValidRunHours, 6, 1)
            .chkVR06.Checked = Mid(gInfo.ValidRunHours, 7, 1)
            .chkVR07.Checked = Mid(gInfo.ValidRunHours, 8, 1)
            .chkVR08.Checked = Mid(gInfo.ValidRunHours, 9, 1)
            .chkVR09.Checked = Mid(gInfo.ValidRunHours, 10, 1)
            .chkVR10.Checked = Mid(gInfo.ValidRunHours, 11, 1)
            .chkVR11.Checked = Mid(gInfo.ValidRunHours, 12, 1)
            .chkVR12.Checked = Mid(gInfo.ValidRunHours, 13, 1)
            .chkVR13.Checked = Mid(gInfo.ValidRunHours, 14, 1)
            .chkVR14.Checked = Mid(gInfo.ValidRunHours, 15, 1)
            .chkVR15.Checked = Mid(gInfo.ValidRunHours, 16, 1)
            .chkVR16.Checked = Mid(gInfo.ValidRunHours, 17, 1)
            .chkVR17.Checked = Mid(gInfo.ValidRunHours, 18, 1)
            .chkVR18.Checked = Mid(gInfo.ValidRunHours, 19, 1)
            .chkVR19.Checked = Mid(gInfo.ValidRunHours, 20, 1)
            .chkVR20.Checked = Mid(gInfo.ValidRunHours, 21, 1)
            .chkVR21.Checked = Mid(gInfo.ValidRunHours, 22, 1)
            .chkVR22.Checked = Mid(gInfo.ValidRunHours, 23, 1)
            .chkVR23.Checked = Mid(gInfo.ValidRunHours, 24, 1)

            .chkEnableLog2DB.Checked = gInfo.Log2Database
            .cmbDSN.Text = gInfo.DSNname
            .txtDSNusername.Text = gInfo.DSNuid
            .txtDSNpassword.Text = gInfo.DSNpwd
            .txtDSNdatabase.Text = gInfo.DSNdb
            .txtDSNtablename.Text = gInfo.LogTable

            .chkPurgeDB.Checked = gInfo.PurgeTable
            .txtPurgeDays.Text = CStr(gInfo.PurgeDays)
        End With
    End Sub

    Private Sub SaveConfiguration()
        'saves the data on screen to the gInfo datatype
        On Error Resume Next

        With Me
            gInfo.EnableLogging = .chkEnableLogging.Checked
            gInfo.VerboseLogging = .chkVerboseLogging.Checked
            gInfo.LogDir = .txtLogDirectory.Text
            ' CShort fails on text that is not numeric or is above 32767. Resume Next then skips
            ' the assignment and gInfo keeps its previous interval; the same holds for PurgeDays.
            gInfo.PollingInterval = CShort(.txtPollingInterval.Text)

            ' The first day assigns the string instead of appending to it, which drops the old
            ' value. The result always has exactly 7 characters: only Monday and Wednesday checked
            ' gives "1010000".
            If .chkMonday.Checked = True Then
                gInfo.ValidRunDays = "1"
            Else
                gInfo.ValidRunDays = "0"
            End If
            If .chkTuesday.Checked = True Then
                gInfo.ValidRunDays = gInfo.ValidRunDays & "1"
            Else
                gInfo.ValidRunDays = gInfo.ValidRunDays & "0"
            End If
            If .chkWednesday.Checked = True Then
                gInfo.ValidRunDays = gInfo.ValidRunDays & "1"
            Else
                gInfo.ValidRunDays = gInfo.ValidRunDays & "0"
            End If
            If .chkThursday.Checked = True Then
                gInfo.ValidRunDays = gInfo.ValidRunDays & "1"
            Else
                gInfo.ValidRunDays = gInfo.ValidRunDays & "0"
            End If
            If .chkFriday.Checked = True Then
                gInfo.ValidRunDays = gInfo.ValidRunDays & "1"
            Else
                gInfo.ValidRunDays = gInfo.ValidRunDays & "0"
            End If
            If .chkSaturday.Checked = True Then
                gInfo.ValidRunDays = gInfo.ValidRunDays & "1"
            Else
                gInfo.ValidRunDays = gInfo.ValidRunDays & "0"
            End If
            If .chkSunday.Checked = True Then
                gInfo.ValidRunDays = gInfo.ValidRunDays & "1"
            Else
                gInfo.ValidRunDays = gInfo.ValidRunDays & "0"
            End If

            ' The hours are built the same way, starting over at hour 00 and giving exactly 24
            ' characters in the order SetConfiguration reads them.
            If .chkVR00.Checked = True Then
                gInfo.ValidRunHours = "1"
            Else
                gInfo.ValidRunHours = "0"
            End If
            If .chkVR01.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR02.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR03.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR04.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR05.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR06.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR07.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR08.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR09.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR10.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR11.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR12.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR13.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR14.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR15.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR16.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR17.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR18.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR19.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR20.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR21.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR22.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If
            If .chkVR23.Checked = True Then
                gInfo.ValidRunHours = gInfo.ValidRunHours & "1"
            Else
                gInfo.ValidRunHours = gInfo.ValidRunHours & "0"
            End If

            gInfo.Log2Database = .chkEnableLog2DB.Checked
            gInfo.DSNname = .cmbDSN.Text
            gInfo.DSNuid = .txtDSNusername.Text
            gInfo.DSNpwd = .txtDSNpassword.Text
            gInfo.DSNdb = .txtDSNdatabase.Text
            gInfo.LogTable = .txtDSNtablename.Text

            gInfo.PurgeTable = .chkPurgeDB.Checked
            gInfo.PurgeDays = CShort(.txtPurgeDays.Text)
        End With

        ' The watcher is stopped before its Path changes and then started again. If the directory
        ' does not exist, the watcher keeps its old path.
        If IO.Directory.Exists(gInfo.LogDir) Then
            LogdirWatcher.EnableRaisingEvents = False
            LogdirWatcher.Path = gInfo.LogDir
            LogdirWatcher.EnableRaisingEvents = True
        End If

        ' Clearing the flag here means the values are treated as saved once they are in gInfo;
        ' writing gInfo to storage is left to the caller.
        gChanged = False
    End Sub

    Private Sub chkEnableLogging_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEnableLogging.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVerboseLogging_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkVerboseLogging.CheckedChanged
        gChanged = True
    End Sub

    ''' <summary>
    ''' Values below 30 and non-numeric text both become "30", so "10" becomes "30". Writing the box
    ''' fires TextChanged and sets gChanged.
    ''' </summary>
    Private Sub txtPollingInterval_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPollingInterval.LostFocus
        On Error Resume Next

        If IsNumeric(txtPollingInterval.Text) Then
            If CShort(txtPollingInterval.Text) < 30 Then
                MessageBox.Show("Polling Interval must be a minimum of 30!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtPollingInterval.Text = "30"
            End If
        Else
            MessageBox.Show("Polling Interval must be a numerical value!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPollingInterval.Text = "30"
        End If
    End Sub

    Private Sub txtPollingInterval_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPollingInterval.TextChanged
        gChanged = True
    End Sub

    Private Sub txtLogDirectory_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLogDirectory.TextChanged
        gChanged = True
    End Sub

End Class
End Namespace
