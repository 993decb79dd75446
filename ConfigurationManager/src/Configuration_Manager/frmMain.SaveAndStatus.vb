' Copies the main form's settings into gInfo and persists them, validates the polling interval,
' shows the service's state and statistics, and rebuilds the mailbox navigator pages. A save runs
' SaveConfiguration to copy every control into gInfo and write one registry value, then
' lConfig.Save; both the Save menu item and the Save toolbar button reach it through SaveSettings.
' RefreshStatus queries a Windows service through ServiceController, sets the shared gRunning
' flag, and reads uptime and message counts from the registry. LoadMailboxes reads gMailboxes,
' resets the active mailbox globals when the list is empty, and otherwise selects the first page.
Option Explicit On

Imports System.ServiceProcess
Imports System.IO
Imports MailDaemonManager.PathHelper

Namespace Configuration_Manager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each control's value into the matching gInfo field, then repoints the log directory
    ''' watcher and clears gChanged.
    ''' </summary>
    Private Sub SaveConfiguration()

        ' With On Error Resume Next a failing statement is skipped and the rest still runs. For
        ' example, a non-numeric polling interval or purge days makes CShort fail, so that field
        ' keeps its old value while all the others are still saved.
        On Error Resume Next
        With Me

            gInfo.EnableLogging = .chkEnableLogging.Checked
            gInfo.VerboseLogging = .chkVerboseLogging.Checked
            gInfo.LogDir = .txtLogDirectory.Text
            gInfo.PollingInterval = CShort(.txtPollingInterval.Text)

            'days
            If .chkMonday.Checked Then
                ' ValidRunDays is built from seven pieces in Monday-to-Sunday order. Each piece is
                ' AddQueue(22057) when the box is checked and AddQueue(16075) when it is not. This
                ' first day uses = so the previous value is discarded; every later day appends
                ' with &=.
                gInfo.ValidRunDays = AddQueue(22057 )
            Else
                gInfo.ValidRunDays = AddQueue(16075)
            End If

            If .chkTuesday.Checked Then
                gInfo.ValidRunDays &= AddQueue(22057 )
            Else
                gInfo.ValidRunDays &= AddQueue(16075)
            End If


            If .chkWednesday.Checked Then
                gInfo.ValidRunDays &= AddQueue(22057 )
            Else
                gInfo.ValidRunDays &= AddQueue(16075)
            End If


            If .chkThursday.Checked Then
                gInfo.ValidRunDays &= AddQueue(22057 )
            Else
                gInfo.ValidRunDays &= AddQueue(16075)
            End If


            If .chkFriday.Checked Then
                gInfo.ValidRunDays &= AddQueue(22057 )
            Else
                gInfo.ValidRunDays &= AddQueue(16075)
            End If


            If .chkSaturday.Checked Then
                gInfo.ValidRunDays &= AddQueue(22057 )
            Else
                gInfo.ValidRunDays &= AddQueue(16075)
            End If

            If .chkSunday.Checked Then
                gInfo.ValidRunDays &= AddQueue(22057 )
            Else
                gInfo.ValidRunDays &= AddQueue(16075)
            End If

            'hours
            If .chkVR00.Checked Then
                ' ValidRunHours follows the same pattern over the 24 boxes chkVR00 to chkVR23, in
                ' that order. The first hour uses = to reset the value and the rest append, so the
                ' boxes must stay in this order.
                gInfo.ValidRunHours = AddQueue(22057 )
            Else
                gInfo.ValidRunHours = AddQueue(16075)
            End If

            If .chkVR01.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR02.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR03.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR04.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR05.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR06.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR07.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR08.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR09.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR10.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR11.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR12.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR13.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR14.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR15.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR16.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR17.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR18.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR19.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR20.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR21.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR22.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            If .chkVR23.Checked Then
                gInfo.ValidRunHours &= AddQueue(22057 )
            Else
                gInfo.ValidRunHours &= AddQueue(16075)
            End If

            gInfo.Log2Database = .chkEnableLog2DB.Checked
            gInfo.DSNname = .cmbDSN.Text
            gInfo.DSNuid = .txtDSNusername.Text
            gInfo.DSNpwd = .txtDSNpassword.Text
            gInfo.DSNdb = .txtDSNdatabase.Text
            gInfo.LogTable = .txtDSNtablename.Text
            gInfo.PurgeTable = .chkPurgeDB.Checked
            ' A non-numeric purge days entry, or one outside the Short range, fails here and
            ' leaves gInfo.PurgeDays unchanged.
            gInfo.PurgeDays = CShort(.txtPurgeDays.Text)

            gInfo.WordPath = .txtWordPath.Text
            gInfo.TempDir = .txtTempDir.Text

            gInfo.SMTP1server = .txtSMTP1.Text
            gInfo.SMTP1username = .txtUsername1.Text
            gInfo.SMTP1password = .txtPassword1.Text
            gInfo.SMTP1port = .txtPort1.Text

            gInfo.SMTP2server = .txtSMTP2.Text
            gInfo.SMTP2username = .txtUsername2.Text
            gInfo.SMTP2password = .txtPassword2.Text
            gInfo.SMTP2port = .txtPort2.Text

            gInfo.ForceDeliveryDownload = .chkForceDownload.Checked

            ' The sync timeout is not stored in gInfo. Its text is written straight to the
            ' registry under a key built from gInfo.Company and gInfo.ProductNameShort.
            ' RefreshStatus reads under gInfo.ProductName instead.
            My.Computer.Registry.SetValue(AddQueue(8904) & gInfo.Company & AddQueue(22294 ) & gInfo.ProductNameShort, AddQueue(23199), .txtOutlookSyncTimeout.Text)

        End With


        ' The watcher is repointed only when the new log directory exists; otherwise it keeps
        ' watching the old path. Events are switched off while Path changes and back on
        ' afterwards, so watching resumes on the new folder.
        If Directory.Exists(gInfo.LogDir) Then
            LogdirWatcher.EnableRaisingEvents = False
            LogdirWatcher.Path = gInfo.LogDir
            LogdirWatcher.EnableRaisingEvents = True
        End If


        ' gChanged is cleared only after every field has been copied, even if some statements were
        ' skipped by On Error Resume Next.
        gChanged = False


    End Sub

    ''' <summary>
    ''' Resets the polling interval text to AddQueue(19896) when it is below 30 or not numeric. For
    ''' example, "12" shows a warning and is replaced, "45" is kept, and "abc" shows an information
    ''' message and is replaced. A decimal such as "29.6" passes IsNumeric and CShort rounds it to
    ''' 30, so it is kept.
    ''' </summary>
    Private Sub txtPollingInterval_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        'validate that the polling interval >= 30
        On Error Resume Next
        If IsNumeric(txtPollingInterval.Text ) = True Then
            If CShort(txtPollingInterval.Text) < 30 Then
                'too low
                MessageBox.Show(AddQueue(23267), AddQueue(23350), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                txtPollingInterval.Text = AddQueue(19896)
            End If
        Else
            'not a number
            MessageBox.Show(AddQueue(23365), AddQueue(23350), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            txtPollingInterval.Text = AddQueue(19896)
        End If
    End Sub

    ''' <summary>
    ''' SaveConfiguration runs first, so the copy into gInfo and the registry write are finished
    ''' before lConfig.Save is called.
    ''' </summary>
    Public Sub SaveSettings()

        SaveConfiguration()
        lConfig.Save()

    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        Me.SaveSettings()
    End Sub

    Private Sub tbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.Click

        ' The toolbar button goes through the menu handler, so both save paths run the same
        ' SaveSettings code.
        Me.mnuFileSave_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Updates the service label, start/stop button, menu item and statistics from the service's
    ''' current status, then shows uptime and counts from the registry and whether the process named
    ''' by AddQueue(9431) is running.
    ''' </summary>
    Private Sub RefreshStatus()

        Dim bFound As Boolean
        Dim x As Int16
        Dim service As New ServiceController
        service.MachineName = AddQueue(9428)
        service.ServiceName = AddQueue(275)

        ' gRunning starts as False and becomes True only in the Running case. A failed query or
        ' any other status leaves it False.
        gRunning = False

        Try
            ' Images 1 and 2 from ilStatus are paired with the stopped and running states; each
            ' pending state keeps the image of the state it is leaving. The button and menu item
            ' are disabled while a state is pending. Statuses not listed here, such as Paused,
            ' change no controls.
            Select Case service.Status
                Case ServiceControllerStatus.Stopped
                    lblService.Text = AddQueue(23452)
                    lblService.BackColor = Color.DarkRed
                    cmdStartStopService.Values.Image = CType(ilStatus.Images(1), System.Drawing.Image)
                    cmdStartStopService.Enabled = True
                    Me.DisplayStats(False)

                    mnuOptionsService.Text = AddQueue(23467)
                    mnuOptionsService.Enabled = True

                Case ServiceControllerStatus.Running
                    lblService.Text = AddQueue(23494)
                    lblService.BackColor = Color.Green
                    cmdStartStopService.Values.Image = CType(ilStatus.Images(2), System.Drawing.Image)
                    cmdStartStopService.Enabled = True
                    Me.DisplayStats(True)

                    mnuOptionsService.Text = AddQueue(23509)
                    mnuOptionsService.Enabled = True
                    gRunning = True

                Case ServiceControllerStatus.StopPending
                    lblService.Text = AddQueue(23534)
                    lblService.BackColor = Color.DarkKhaki
                    cmdStartStopService.Values.Image = CType(ilStatus.Images(2), System.Drawing.Image)
                    cmdStartStopService.Enabled = False
                    Me.DisplayStats(False)

                    mnuOptionsService.Text = AddQueue(23509)
                    mnuOptionsService.Enabled = False

                Case ServiceControllerStatus.StartPending
                    lblService.Text = AddQueue(23565)
                    lblService.BackColor = Color.DarkKhaki
                    cmdStartStopService.Values.Image = CType(ilStatus.Images(1), System.Drawing.Image)
                    cmdStartStopService.Enabled = False
                    Me.DisplayStats(False)

                    mnuOptionsService.Text = AddQueue(23467)
                    mnuOptionsService.Enabled = False

            End Select
        Catch ex As Exception
            lblService.Text = AddQueue(23598)
            lblService.BackColor = Color.DarkGoldenrod
            cmdStartStopService.Values.Image = CType(ilStatus.Images(0), System.Drawing.Image)
            cmdStartStopService.Enabled = False
            Me.DisplayStats(False)

            mnuOptionsService.Text = AddQueue(23467)
            mnuOptionsService.Enabled = False

        End Try

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'get the uptime
        Dim i As Integer
        ' The thresholds 60 and 60 * 24 treat the stored value as minutes. Above 2880 the value is
        ' shown in whole days, for example 4320 gives 3. Above 60 it is shown in whole hours, for
        ' example 150 gives 2 and 2000 gives 33. Otherwise the raw count is shown with a singular
        ' or plural suffix.
        i = CType(My.Computer.Registry.GetValue(AddQueue(8904) & gInfo.Company & AddQueue(22294) & gInfo.ProductName & AddQueue(23625), AddQueue(23638), AddQueue(16075)), Integer)
        If i > (60 * 24 * 2) Then
            If Int(i / (60 * 24)) = 1 Then
                Me.lblUptime.Text = CStr(Int(i / (60 * 24))) & AddQueue(23651)
            Else
                Me.lblUptime.Text = CStr(Int(i / (60 * 24))) & AddQueue(23660)
            End If

        ElseIf i > 60 Then
            If Int(i / 60) = 1 Then
                Me.lblUptime.Text = CStr(Int(i / 60)) & AddQueue(23671)
            Else
                Me.lblUptime.Text = CStr(Int(i / 60)) & AddQueue(23682)
            End If

        Else
            If i = 1 Then
                Me.lblUptime.Text = CStr(i) & AddQueue(23695)

            Else
                Me.lblUptime.Text = CStr(i) & AddQueue(23710)
            End If

        End If

        ' Both counters are read from the same registry key as the uptime. AddQueue(16075) is
        ' returned when the value is absent.
        Me.lblProcessed.Text = CStr(My.Computer.Registry.GetValue(AddQueue(8904) & gInfo.Company & AddQueue(22294) & gInfo.ProductName & AddQueue(23625), AddQueue(15208), AddQueue(16075)))
        Me.lblTotal.Text = AddQueue(23727) & My.Computer.Registry.GetValue(AddQueue(8904) & gInfo.Company & AddQueue(22294) & gInfo.ProductName & AddQueue(23625), AddQueue(23730), AddQueue(16075)) & AddQueue(23759)

        ' lblTotal is placed after both texts are set, so it sits 10 pixels past lblProcessed's
        ' current width.
        Me.lblTotal.Left = Me.lblProcessed.Left + Me.lblProcessed.Width + 10
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim processes() As Process
        processes = Process.GetProcesses

        ' Scans every running process and stops at the first name match. bFound keeps its default
        ' of False when none matches, which selects the not-running display below.
        For x = 0 To UBound(processes)
            If processes(x).ProcessName = AddQueue(9431) Then
                lblOutlook.Text = AddQueue(23494)
                lblOutlook.BackColor = Color.Green
                bFound = True
                Exit For
            End If
        Next

        If bFound = False Then
            lblOutlook.Text = AddQueue(23774)
            lblOutlook.BackColor = Color.DarkRed
        End If

        ' The controller is disposed on every path, because the exception from Status is caught
        ' above.
        service.Dispose()

    End Sub

    ''' <summary>
    ''' Shows or hides the statistics labels together. Only the Running case in RefreshStatus passes
    ''' True.
    ''' </summary>
    Private Sub DisplayStats(ByVal bVisible As Boolean)
        Me.Label3.Visible = bVisible
        Me.Label4.Visible = bVisible
        Me.lblProcessed.Visible = bVisible
        Me.lblTotal.Visible = bVisible
        Me.lblUptime.Visible = bVisible
    End Sub

    ''' <summary>
    ''' Rebuilds the navigator with one page per mailbox. gMailboxes is read from index 1, and the
    ''' same index picks the page image from ilMain.
    ''' </summary>
    Private Sub LoadMailboxes()


        ' If ilMain has no image at index i, the assignment is skipped and the page is still added
        ' without an image.
        On Error Resume Next
        Dim i As Int16
        Dim kPage As ComponentFactory.Krypton.Navigator.KryptonPage

        With Me.navMailboxesMain
            ' The pages are cleared first, so repeated calls never leave duplicate pages.
            .Pages.Clear()

            For i = 1 To gMailboxes.Count
                kPage = New ComponentFactory.Krypton.Navigator.KryptonPage
                kPage.Text = CStr(gMailboxes(i).DisplayName)
                kPage.ImageSmall = ilMain.Images(i)
                .Pages.Add(kPage)
            Next
        End With

        ' With no mailboxes the panel is hidden and the active mailbox, its index and the active
        ' task are reset before SetMailboxButtons runs. Otherwise the first page is selected.
        If gMailboxes.Count = 0 Then
            panelMailboxes.Visible = False
            gActiveMailbox = ""
            gActiveMailboxIndex = -1
            gActiveTask = -1
            Call SetMailboxButtons()
        Else
            panelMailboxes.Visible = True
            navMailboxesMain.SelectedIndex = 0
        End If


    End Sub

End Class
End Namespace
