' Part of the main configuration form that fills the data-source list, starts the form with its
' license and expiry checks, keeps the chosen visual style and checks for a newer release. The
' Load handler sets the order: it runs the license and expiry checks first and disposes the form
' if they fail. It then restores the saved style through SetMainStyle, sets the auto-check menu
' item and calls CheckWebUpdate, which reads that menu item. The style index lStyle is shared
' state: the Load handler reads it from the registry, SetMainStyle sets it, and FormClosing writes
' it back.
Imports System.IO
Imports MailDaemonManager

Namespace Configuration_Manager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills cmbDSN from the ODBC data-source list. Only the name buffer is added to the combo
    ''' box; entries whose trimmed name is all blanks are skipped.
    ''' </summary>
    Private Sub LoadDSN()
        Dim DSNName As String
        Dim DSNName1 As String
        Dim DSNDaten As Short
        Dim DSNDaten1 As Short
        Dim DSNZeit As Short
        Dim imaxDSNLen As Integer
        Dim iAnzDSN As Integer
        cmbDSN.Items.Clear()
        If SQLAllocEnv(imaxDSNLen) <> -1 Then
            ' The loop keeps calling while the previous call returned 0, and any other return ends
            ' it.
            Do While DSNZeit = 0
                DSNName = Space$(1024)
                DSNName1 = Space$(1024)
                DSNZeit = SQLDataSources(imaxDSNLen, 1, DSNName, 1024, DSNDaten, DSNName1, 1024, DSNDaten1)
                ' Each buffer is cut to the length the call reported. A length of 0 gives "",
                ' which equals Space$(0), so the check below does not add an empty entry.
                DSNName = DSNName.Substring(0, DSNDaten)
                DSNName1 = DSNName1.Substring(0, DSNDaten1)
                If DSNName <> Space$(DSNDaten) Then
                    iAnzDSN = cmbDSN.Items.Add(DSNName)
                End If
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Downloads a small version file, compares the version it names with the running version and
    ''' opens frmWebUpdate when the download is newer. Any runtime error jumps to the cleanup at
    ''' out.
    ''' </summary>
    Private Sub CheckWebUpdate(Optional ByVal bForce As Boolean = False)
        On Error GoTo out
        ' Without bForce the check is skipped for beta or trial builds. It also stops unless the
        ' stored setting equals the same string that is passed as its default, so a missing
        ' setting lets the check go ahead.
        If bForce = False Then
            If gInfo.isBeta = True Or gInfo.isTrial = True Then Exit Sub
            If GetSetting(gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductName, PathHelper.addQueue(22025), PathHelper.addQueue(22038), PathHelper.addQueue(22057)) <> PathHelper.addQueue(22057) Then Exit Sub
        End If
        If mnuHelpAutoCheck.Checked = True Or bForce = True Then
            If bForce = False Then
                ' Stores the current time the first time this runs, so the first automatic check
                ' starts the seven-day wait instead of downloading at once.
                If GetSetting(gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductName, PathHelper.addQueue(22025), PathHelper.addQueue(22060), "") = "" Then SaveSetting(gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductName, PathHelper.addQueue(22025), PathHelper.addQueue(22060), Date.Now.ToString)
                If DateDiff(DateInterval.Day, CDate(GetSetting(gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductName, PathHelper.addQueue(22025), PathHelper.addQueue(22060), Date.Now.ToString)), Date.Now) < 7 Then
                    Exit Sub
                End If
            End If
            frmBusy.lbMessage.Text = PathHelper.addQueue(22079)
            frmBusy.Show()
            ' Polls every 50 ms, with DoEvents so the busy form can paint, until it reports that
            ' it is shown.
            While frmBusy.isShown = False
                Threading.Thread.Sleep(50)
                System.Windows.Forms.Application.DoEvents()
            End While
            Threading.Thread.Sleep(250)
            ' Removes an old copy first, because My.Computer.Network.DownloadFile without the
            ' overwrite argument throws if the target file already exists.
            If File.Exists(PathHelper.addQueue(22124) & gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductNameShort & PathHelper.addQueue(22131)) = True Then File.Delete(PathHelper.addQueue(22124) & gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductNameShort & PathHelper.addQueue(22131))
            My.Computer.Network.DownloadFile(gInfo.WebUpdateCheck, PathHelper.addQueue(22124) & gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductNameShort & PathHelper.addQueue(22131))

            If File.Exists(PathHelper.addQueue(22124) & gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductNameShort & PathHelper.addQueue(22131)) = True Then
                Dim fLines() As String = File.ReadAllLines(PathHelper.addQueue(22124) & gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductNameShort & PathHelper.addQueue(22131))
                If fLines.Length > 0 Then
                    Dim fSplit() As String = fLines(0).Split("|"c)
                    Dim vNumberS() As String = fSplit(0).Split(":"c)
                    gInfo.WebUpdateVersion = vNumberS(1)
                    vNumberS = Split(fSplit(1), PathHelper.addQueue(22152), -1, CompareMethod.Text)
                    gInfo.WebUpdateUrl = vNumberS(1)

                    ' Closed before any dialog so the busy form does not stay above it.
                    frmBusy.Dispose()

                    Dim appVersion() As String = Application.ProductVersion.Split("."c)
                    Dim updVersion() As String = gInfo.WebUpdateVersion.Split("."c)
                    Dim currentVersion As Integer = (CInt(appVersion(0)) * 100000) + (CInt(appVersion(1)) * 1000) + (CInt(appVersion(2)) * 10) + CInt(appVersion(3))
                    Dim wVersion As Integer = (CInt(updVersion(0)) * 100000) + (CInt(updVersion(1)) * 1000) + (CInt(updVersion(2)) * 10) + CInt(updVersion(3))

                    If New Version(gInfo.WebUpdateVersion) > New Version(Application.ProductVersion) Then
                        frmWebUpdate.ShowDialog()
                        frmWebUpdate.Dispose()
                    ElseIf bForce = True Then
                        MessageBox.Show(PathHelper.addQueue(22161), PathHelper.addQueue(22220), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    SaveSetting(gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductName, PathHelper.addQueue(22025), PathHelper.addQueue(22060), Date.Now.ToString)
                End If
            End If
        End If

' Runs after both a normal finish and an error. Resume Next stops cleanup failures, such as
' disposing frmBusy a second time, from escaping, and the downloaded file is always deleted here.
out:    On Error Resume Next
        frmBusy.Dispose()
        If File.Exists(PathHelper.addQueue(22124) & gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductNameShort & PathHelper.addQueue(22131)) = True Then File.Delete(PathHelper.addQueue(22124) & gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductNameShort & PathHelper.addQueue(22131))
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The style is saved on every close attempt, before the save prompt, so Cancel still keeps
        ' it.
        My.Computer.Registry.SetValue(PathHelper.addQueue(22239) & gInfo.Company & PathHelper.addQueue(22294) & gInfo.ProductNameShort & PathHelper.addQueue(22297), PathHelper.addQueue(10990), lStyle.ToString)

        If gChanged = True Then
            If StatusRW.Text <> PathHelper.addQueue(22314) Then
                ' Yes saves and then closes, No closes without saving, and Cancel keeps the form
                ' open.
                Select Case MessageBox.Show(PathHelper.addQueue(22319), PathHelper.addQueue(22392), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes
                        SaveSettings()
                    Case Windows.Forms.DialogResult.Cancel
                        e.Cancel = True
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each failed check shows a message, disposes the form and exits before any later setup runs.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If gInfo.isBeta = True Then
            ' A beta build refuses to start once DateDiff from now to gInfo.Expiration is zero or
            ' less.
            If DateDiff(PathHelper.addQueue(22423), Now, CDate(gInfo.Expiration)) <= 0 Then
                MessageBox.Show(PathHelper.addQueue(22426), gInfo.Company & PathHelper.addQueue(22475) & gInfo.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Dispose()
                Exit Sub
            End If
        End If

        Dim dCode As New DongleCode
        ' Trial and full builds both need CheckLicense to pass. They differ only in the message
        ' shown when it fails.
        If gInfo.isTrial = False Then
            If dCode.CheckLicense() = False Then
                Call MessageBox.Show(PathHelper.addQueue(22478), PathHelper.addQueue(22569), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Dispose()
                Exit Sub
            End If
        Else
            If dCode.CheckLicense() = False Then
                Call MessageBox.Show(PathHelper.addQueue(22602) & gInfo.ProductName & PathHelper.addQueue(22643), gInfo.Company & PathHelper.addQueue(22475) & gInfo.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Dispose()
                Exit Sub
            End If
            ' The marker value name includes Application.ProductVersion, so the first-run message
            ' shows once for each version. Later starts show the expiration from dCode instead.
            If My.Computer.Registry.GetValue(PathHelper.addQueue(8904) & gInfo.Company & PathHelper.addQueue(22294) & gInfo.ProductName, PathHelper.addQueue(22666) & Application.ProductVersion, "") = "" Then
                My.Computer.Registry.SetValue(PathHelper.addQueue(8904) & gInfo.Company & PathHelper.addQueue(22294) & gInfo.ProductName, PathHelper.addQueue(22666) & Application.ProductVersion, PathHelper.addQueue(22057))
                Call MessageBox.Show(PathHelper.addQueue(22681) & gInfo.Company & PathHelper.addQueue(22475) & gInfo.ProductName & PathHelper.addQueue(22746), PathHelper.addQueue(23072) & gInfo.Company & PathHelper.addQueue(22475) & gInfo.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Call MessageBox.Show(PathHelper.addQueue(23095) & dCode.Expiration & PathHelper.addQueue(23116), gInfo.Company & PathHelper.addQueue(22475) & gInfo.ProductName & PathHelper.addQueue(23183), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        bICTV = dCode.CheckLicenseICTV()
        dCode = Nothing

        ' The third argument is the default used when the value is missing. The result goes
        ' through SetMainStyle, which also sets the menu checks.
        lStyle = My.Computer.Registry.GetValue(PathHelper.addQueue(22239) & gInfo.Company & PathHelper.addQueue(22294) & gInfo.ProductNameShort & PathHelper.addQueue(22297), PathHelper.addQueue(10990), PathHelper.addQueue(23196))
        SetMainStyle(lStyle)

        If gInfo.isBeta = True Or gInfo.isTrial = True Then
            mnuHelpWebUpdate.Visible = False
            ToolStripSeparator2.Visible = False
        Else
            ' This comparison uses the same default-equals-expected pattern as CheckWebUpdate, so
            ' a missing setting leaves auto-check on. It must run before CheckWebUpdate, which
            ' reads mnuHelpAutoCheck.Checked.
            If GetSetting(gInfo.Company & PathHelper.addQueue(9288) & gInfo.ProductName, PathHelper.addQueue(22025), PathHelper.addQueue(22038), PathHelper.addQueue(22057)) = PathHelper.addQueue(22057) Then
                mnuHelpAutoCheck.Checked = True
            End If
            CheckWebUpdate()
        End If

        Try
            ' Registry.GetValue returns Nothing when the key is missing, which leaves the text
            ' empty, and the line after this block then puts in the default.
            txtOutlookSyncTimeout.Text = My.Computer.Registry.GetValue(PathHelper.addQueue(8904) & gInfo.Company & PathHelper.addQueue(22294) & gInfo.ProductNameShort, PathHelper.addQueue(23199), PathHelper.addQueue(16857))
        Catch ex As Exception
        End Try
        If txtOutlookSyncTimeout.Text = "" Then txtOutlookSyncTimeout.Text = PathHelper.addQueue(16857)
        myHelp.HelpNamespace = Path.GetDirectoryName(Application.ExecutablePath) & PathHelper.addQueue(23236)
        ' Startup is called last, after the license, style, update and timeout setup has run.
        Startup()
    End Sub

    ''' <summary>
    ''' Every style item is unchecked first so at most one stays checked. An index outside 1 to 11
    ''' leaves none checked and the palette unchanged, but it is still stored in lStyle and saved on
    ''' close. For example, 12 would be written back as 12.
    ''' </summary>
    Private Sub SetMainStyle(ByVal styleIndex As Short)
        lStyle = styleIndex
        mnuStyle1.Checked = False
        mnuStyle2.Checked = False
        mnuStyle3.Checked = False
        mnuStyle4.Checked = False
        mnuStyle5.Checked = False
        mnuStyle6.Checked = False
        mnuStyle7.Checked = False
        mnuStyle8.Checked = False
        mnuStyle9.Checked = False
        mnuStyle10.Checked = False
        mnuStyle11.Checked = False
        Select Case styleIndex
            Case 1
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem
                mnuStyle1.Checked = True
            Case 2
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalOffice2003
                mnuStyle2.Checked = True
            Case 3
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue
                mnuStyle3.Checked = True
            Case 4
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Silver
                mnuStyle4.Checked = True
            Case 5
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Black
                mnuStyle5.Checked = True
            Case 6
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
                mnuStyle6.Checked = True
            Case 7
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
                mnuStyle7.Checked = True
            Case 8
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
                mnuStyle8.Checked = True
            Case 9
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleBlue
                mnuStyle9.Checked = True
            Case 10
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleOrange
                mnuStyle10.Checked = True
            Case 11
                KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparklePurple
                mnuStyle11.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Refresh paints the form in its current size before it is maximized.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Refresh()
        Me.WindowState = FormWindowState.Maximized
    End Sub

End Class
End Namespace
