' Shows a cascading Win32 pop-up menu of placeholder tokens and types the chosen token into
' whichever control has focus. DisplayPopupMenu builds a main menu and five sub-menus with user32
' calls, keeping their handles in module fields. It shows the menu at a client point converted to
' screen coordinates, maps the returned command ID back to its token and sends that token with
' SendKeys. Caps Lock is switched off through ToggleCapsLock before the menu opens and switched
' back on afterwards if it had been on. Every menu is destroyed and every handle reset to zero
' before the sub ends, so the menus are rebuilt on each call.
Namespace Configuration_Manager_TRIAL
Module PopupMenus

    Private Structure POINTAPI
        Dim X As Integer
        Dim y As Integer
    End Structure

    ''' <summary>
    ''' Only dwPlatformId is read, in ToggleCapsLock, where it picks how Caps Lock is changed.
    ''' </summary>
    Private Structure OSVERSIONINFO
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer

        <VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=128)> Public szCSDVersion() As Char
    End Structure

    Private Const MF_INSERT As Integer = &H0
    Private Const MF_CHANGE As Integer = &H80
    Private Const MF_APPEND As Integer = &H100
    Private Const MF_DELETE As Integer = &H200
    Private Const MF_REMOVE As Integer = &H1000

    Private Const MF_BYCOMMAND As Integer = &H0
    Private Const MF_BYPOSITION As Integer = &H400
    Private Const MF_SEPARATOR As Integer = &H800

    Private Const MF_ENABLED As Integer = &H0
    Private Const MF_GRAYED As Integer = &H1
    Private Const MF_DISABLED As Integer = &H2

    Private Const MF_UNCHECKED As Integer = &H0
    Private Const MF_CHECKED As Integer = &H8
    Private Const MF_USECHECKBITMAPS As Integer = &H200

    Private Const MF_STRING As Integer = &H0
    Private Const MF_BITMAP As Integer = &H4
    Private Const MF_OWNERDRAW As Integer = &H100
    Private Const MF_POPUP As Integer = &H10
    Private Const MF_MENUBARBREAK As Integer = &H20
    Private Const MF_MENUBREAK As Integer = &H40

    Private Const MF_UNHILITE As Integer = &H0
    Private Const MF_HILITE As Integer = &H80
    Private Const MF_SYSMENU As Integer = &H2000
    Private Const MF_HELP As Integer = &H4000
    Private Const MF_MOUSESELECT As Integer = &H8000

    ''' <summary>
    ''' Makes TrackPopupMenu return the chosen item's ID, or 0 when the menu is dismissed, instead
    ''' of posting a command message to the window.
    ''' </summary>
    Private Const TPM_RETURNCMD As Integer = &H100

    Private Const VER_PLATFORM_WIN32_NT As Short = 2
    Private Const VER_PLATFORM_WIN32_WINDOWS As Short = 1

    Private Const VK_CAPITAL As Integer = &H14
    Private Const KEYEVENTF_EXTENDEDKEY As Integer = &H1
    Private Const KEYEVENTF_KEYUP As Integer = &H2

    ''' <summary>
    ''' Menu handles that live only for one DisplayPopupMenu call; zero means the menu is not built.
    ''' </summary>
    Private m_hPopup As Integer
    Private m_SenderInfo As Integer
    Private m_System As Integer
    Private m_Date As Integer
    Private m_Time As Integer
    Private m_Functions As Integer

    Private Declare Function CreatePopupMenu Lib "user32" Alias "CreatePopupMenu" () As Integer

    Private Declare Function DestroyMenu Lib "user32" Alias "DestroyMenu" (ByVal hMenu As Integer) As Integer

    Private Declare Function AppendMenu Lib "user32" Alias "AppendMenuA" (ByVal hMenu As Integer, ByVal wFlags As Integer, ByVal wIDNewItem As Integer, ByVal lpNewItem As String) As Integer

    Private Declare Function TrackPopupMenu Lib "user32" Alias "TrackPopupMenu" (ByVal hMenu As Integer, ByVal wFlags As Integer, ByVal X As Integer, ByVal y As Integer, ByVal nReserved As Integer, ByVal hwnd As Integer, ByVal lpRect As Integer) As Integer

    Private Declare Function ClientToScreen Lib "user32" Alias "ClientToScreen" (ByVal hwnd As Integer, ByRef lpPoint As POINTAPI) As Integer

    Private Declare Function GetKeyboardState Lib "user32" Alias "GetKeyboardState" (ByRef pbKeyState As Byte) As Integer
    Private Declare Function SetKeyboardState Lib "user32" Alias "SetKeyboardState" (ByRef lppbKeyState As Byte) As Integer
    Private Declare Sub keybd_event Lib "user32" Alias "keybd_event" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)

    '***********************************************************************
    '*** Subroutine to display a pop-up menu of items
    '***********************************************************************
    Friend Sub DisplayPopupMenu(ByVal X As Integer, ByVal y As Integer, ByRef hwnd As Integer)
        ' X and y are client coordinates within hwnd, and hwnd also owns the menu while it is
        ' tracked.
        Dim uPoint As POINTAPI
        Dim lngReturn As Integer
        Dim strReturn As String

        Dim CapLockWasOn As Boolean

        ' Any failing API call or SendKeys is skipped, so the cleanup at the end of the sub still
        ' runs.
        On Error Resume Next
        ' The state is read before ToggleCapsLock changes it, so it can be restored afterwards.
        CapLockWasOn = Control.IsKeyLocked(Keys.CapsLock)

        ' Passing False asks for Caps Lock to be off. It is turned back on below if it was on.
        ToggleCapsLock(False)

        ' The handles are zeroed at the end of every call, so in practice this branch runs on each
        ' call.
        If m_hPopup = 0 Then
            '*** Build the pop-up menu
            '*** Add The message information
            '*** Create the message information sub-menu
            m_SenderInfo = CreatePopupMenu
            ' Each command ID here must match a Case below, or picking the item sends nothing; the
            ' ranges are 24578 to 24586 for message and system items, 32768 to 32777 for dates,
            ' 32784 to 32789 for times and 33024 for functions.
            Call AppendMenu(m_SenderInfo, MF_STRING, 24578, "<SenderName>")
            Call AppendMenu(m_SenderInfo, MF_STRING, 24579, "<SenderAddress>")
            Call AppendMenu(m_SenderInfo, MF_STRING, 24580, "<MessageSubject>")

            '*** Create the system information sub-menu
            m_System = CreatePopupMenu
            Call AppendMenu(m_System, MF_STRING, 24581, "<MailboxName>")
            Call AppendMenu(m_System, MF_STRING, 24582, "<TaskName>")
            Call AppendMenu(m_System, MF_STRING, 24583, "<OutlookFolderName>")
            Call AppendMenu(m_System, MF_STRING, 24584, "<OutputFolderName>")
            Call AppendMenu(m_System, MF_STRING, 24585, "<OutputFileName>")
            Call AppendMenu(m_System, MF_STRING, 24586, "<ExportType>")

            '*** Create the date sub-menu
            m_Date = CreatePopupMenu
            ' Items appear in the order they are appended, not by ID, so <yyyy-mm-dd> with ID
            ' 32776 shows second.
            Call AppendMenu(m_Date, MF_STRING, 32768, "<dd-mmm-yyyy>")
            Call AppendMenu(m_Date, MF_STRING, 32776, "<yyyy-mm-dd>")
            Call AppendMenu(m_Date, MF_STRING, 32769, "<dd>")
            Call AppendMenu(m_Date, MF_STRING, 32770, "<mmm>")
            Call AppendMenu(m_Date, MF_STRING, 32771, "<date_mm>")
            Call AppendMenu(m_Date, MF_STRING, 32777, "<date_m>")
            Call AppendMenu(m_Date, MF_STRING, 32772, "<yyyy>")
            Call AppendMenu(m_Date, MF_STRING, 32773, "<yy>")
            Call AppendMenu(m_Date, MF_STRING, 32774, "<WeekNum>")
            Call AppendMenu(m_Date, MF_STRING, 32775, "<DayOfWeek>")

            '*** Create the time sub-menu
            m_Time = CreatePopupMenu
            Call AppendMenu(m_Time, MF_STRING, 32784, "<hh:mm:ss>")
            Call AppendMenu(m_Time, MF_STRING, 32788, "<hhmmss>")
            Call AppendMenu(m_Time, MF_STRING, 32785, "<hh>")
            Call AppendMenu(m_Time, MF_STRING, 32786, "<mm>")
            Call AppendMenu(m_Time, MF_STRING, 32787, "<ss>")
            Call AppendMenu(m_Time, MF_STRING, 32789, "<ms>")

            '*** Create the functions info sub-menu
            m_Functions = CreatePopupMenu
            Call AppendMenu(m_Functions, MF_STRING, 33024, "<SF_SafeString¦str>")

            '*** Create the main pop-up menu
            m_hPopup = CreatePopupMenu

            ' With MF_POPUP the ID argument carries the sub-menu handle, which attaches that
            ' sub-menu under this caption.
            Call AppendMenu(m_hPopup, MF_POPUP, m_SenderInfo, "Message Info...")
            ' Separators cannot be chosen, so their shared ID never comes back from
            ' TrackPopupMenu.
            Call AppendMenu(m_hPopup, MF_SEPARATOR, 24577, vbNullString)
            Call AppendMenu(m_hPopup, MF_POPUP, m_System, "System...")
            Call AppendMenu(m_hPopup, MF_SEPARATOR, 24577, vbNullString)
            Call AppendMenu(m_hPopup, MF_POPUP, m_Date, "Date...")
            Call AppendMenu(m_hPopup, MF_POPUP, m_Time, "Time...")
            Call AppendMenu(m_hPopup, MF_SEPARATOR, 24577, vbNullString)
            Call AppendMenu(m_hPopup, MF_POPUP, m_Functions, "Functions...")
        End If

        '*** Display the menu and determine which item has been selected - if any
        uPoint.X = X
        uPoint.y = y

        ' TrackPopupMenu takes screen coordinates, so the client point is converted in place
        ' first.
        Call ClientToScreen(hwnd, uPoint)

        ' This call blocks until the user picks an item or dismisses the menu.
        lngReturn = TrackPopupMenu(m_hPopup, TPM_RETURNCMD, uPoint.X, uPoint.y, 0, hwnd, 0)

        strReturn = ""
        ' For example, picking "Date..." then "<yyyy-mm-dd>" returns 32776 and sets strReturn to
        ' "<yyyy-mm-dd>"; a dismissed menu returns 0, matches no case and leaves strReturn empty.
        Select Case lngReturn
            Case 24578
                strReturn = "<SenderName>"
            Case 24579
                strReturn = "<SenderAddress>"
            Case 24580
                strReturn = "<MessageSubject>"
            Case 24581
                strReturn = "<MailboxName>"
            Case 24582
                strReturn = "<TaskName>"
            Case 24583
                strReturn = "<OutlookFolderName>"
            Case 24584
                strReturn = "<OutputFolderName>"
            Case 24585
                strReturn = "<OutputFileName>"
            Case 24586
                strReturn = "<ExportType>"
            Case 32768
                strReturn = "<dd-mmm-yyyy>"
            Case 32776
                strReturn = "<yyyy-mm-dd>"
            Case 32769
                strReturn = "<dd>"
            Case 32770
                strReturn = "<mmm>"
            Case 32771
                strReturn = "<date_mm>"
            Case 32777
                strReturn = "<date_m>"
            Case 32772
                strReturn = "<yyyy>"
            Case 32773
                strReturn = "<yy>"
            Case 32774
                strReturn = "<WeekNum>"
            Case 32775
                strReturn = "<DayOfWeek>"
            Case 32784
                strReturn = "<hh:mm:ss>"
            Case 32788
                strReturn = "<hhmmss>"
            Case 32785
                strReturn = "<hh>"
            Case 32786
                strReturn = "<mm>"
            Case 32787
                strReturn = "<ss>"
            Case 32789
                strReturn = "<ms>"
            Case 33024
                strReturn = "<SF_SafeString¦str>"
        End Select

        '*** If a value has been selected, 
        '*** send it as keystrokes to the associated control
        If strReturn <> "" Then
            ' None of the tokens contain SendKeys special characters such as +, ^, %, ~, braces or
            ' parentheses, so each is typed literally; a new token using them would need escaping.
            SendKeys.Send(strReturn)
        End If

        ' Caps Lock is restored only after the keystrokes have been sent, so the token is typed
        ' with Caps Lock off.
        If CapLockWasOn Then ToggleCapsLock(True)

        '*** Destroy the pop-up menu and any sub-menus
        DestroyMenu(m_SenderInfo)
        DestroyMenu(m_System)
        DestroyMenu(m_Date)
        DestroyMenu(m_Time)
        DestroyMenu(m_Functions)
        DestroyMenu(m_hPopup)
        '*** Set the handles to 0 (null)
        m_hPopup = 0
        m_SenderInfo = 0
        m_System = 0
        m_Date = 0
        m_Time = 0
        m_Functions = 0

    End Sub

    '***********************************************************************
    '*** Subroutine to toggle the CapsLock state 
    '*** Keeps an {UpArrow}  character from being passed to the KeyDown event
    '*** Works on Win98 and WinNT
    '***********************************************************************
    Private Sub ToggleCapsLock(ByRef TurnOn As Boolean)

        '*** The platform id is 2 on WinNT and 1 on Win98
        '*** so anything != 2 is treated as "Win98"

        Dim bCaps(0 To 255) As Byte
        ' Brings Caps Lock to the state TurnOn asks for and returns at once when it is already
        ' there. It reads the 256-byte key state array from GetKeyboardState and tests the
        ' VK_CAPITAL entry.
        Dim bSet As Boolean
        Dim uVersionInfo As OSVERSIONINFO

        '*** Kill any error messages
        On Error Resume Next

        '*** Get Current CapsLock State 
        '*** Only so I can turn it back on again!

        Call GetKeyboardState(bCaps(0))

        ' Any nonzero byte for the key counts as on.
        bSet = (bCaps(VK_CAPITAL) <> 0)

        '*** Nothing to change
        If bSet = TurnOn Then Exit Sub

        If TurnOn Then
            ' With the NT platform id the Caps Lock entry is written straight into the key state
            ' array; otherwise a synthetic press and release of the key flips it.
            If uVersionInfo.dwPlatformId = VER_PLATFORM_WIN32_NT Then
                bCaps(VK_CAPITAL) = CByte(1)
                Call SetKeyboardState(bCaps(0))
            Else
                ' A key-down followed by a key-up toggles Caps Lock once; both are needed so the
                ' key is not left held down.
                Call keybd_event(VK_CAPITAL, &H45, KEYEVENTF_EXTENDEDKEY, 0)
                Call keybd_event(VK_CAPITAL, &H45, KEYEVENTF_EXTENDEDKEY Or KEYEVENTF_KEYUP, 0)
            End If
        Else
            ' Turning off sends the synthetic keystrokes only when the platform id is not the NT
            ' value; with the NT value the state is left unchanged.
            If uVersionInfo.dwPlatformId <> VER_PLATFORM_WIN32_NT Then
                Call keybd_event(VK_CAPITAL, &H45, KEYEVENTF_EXTENDEDKEY, 0)
                Call keybd_event(VK_CAPITAL, &H45, KEYEVENTF_EXTENDEDKEY Or KEYEVENTF_KEYUP, 0)
            End If
        End If

        Exit Sub

    End Sub

End Module
End Namespace
