' Checks whether the program holds a valid registration on this machine, using four encrypted
' values read from the registry. A loader decrypts the name, company, a check code and an
' expiration into shared modCommon fields and gRunnable, and also sets the key in TOOL_KEY_COMMON
' that the check then uses, so loading must come first. The check re-encrypts the name, company,
' machine name and expiration with that key and compares the result to the stored check code, then
' limits the expiration window. A second loader and check pair do the same against another subkey
' with another key. Errors show a message box and count as unregistered.
Option Strict Off
Option Explicit On

Imports MailDaemonManager.PathHelper

Namespace Configuration_Manager
<System.Runtime.InteropServices.ComVisible(False)> _
Friend NotInheritable Class DongleCode
	Dim TOOL_KEY_COMMON As String
	Dim dngData(256) As Integer
	Dim gRunnable As String
	Dim arData() As Byte
	Dim arPWord() As Byte
    Dim pInfo As New ProductInfo()
	
	Private Sub RegistrationLoadRegistry()
		On Error GoTo Denied
		
		' Set here rather than at declaration because each loader puts in its own key, and
		' Calculate later reads whichever loader ran last.
		TOOL_KEY_COMMON = AddQueue(8853)
		
		' Each value comes from the same key path built from the company and short product name; a
		' missing value defaults to "" before decryption.
		modCommon.regName = DoDecrypt(My.Computer.Registry.GetValue(AddQueue(8904) & pInfo.Company & AddQueue(8961) & pInfo.ProductNameShort & AddQueue(8994), AddQueue(9017), ""), TOOL_KEY_COMMON)
		modCommon.regCompany = DoDecrypt(My.Computer.Registry.GetValue(AddQueue(8904) & pInfo.Company & AddQueue(8961) & pInfo.ProductNameShort & AddQueue(8994), AddQueue(9026), ""), TOOL_KEY_COMMON)
		gRunnable = DoDecrypt(My.Computer.Registry.GetValue(AddQueue(8904) & pInfo.Company & AddQueue(8961) & pInfo.ProductNameShort & AddQueue(8994), AddQueue(9041), ""), TOOL_KEY_COMMON)
        modCommon.regExpiration = DoDecrypt(My.Computer.Registry.GetValue(AddQueue(8904) & pInfo.Company & AddQueue(8961) & pInfo.ProductNameShort & AddQueue(8994), AddQueue(9062), ""), TOOL_KEY_COMMON)
		Exit Sub
		
' Any error stops loading at that point, so values read before it hold new data while the rest
' keep what the previous load left.
Denied: 
		
		MessageBox.Show(Err.Description, AddQueue(9083))
		Exit Sub
	End Sub
    ''' <summary>
    ''' Does the same as RegistrationLoadRegistry but reads another subkey with another key.
    ''' CheckLicensePRIROLOR relies on the key set here.
    ''' </summary>
    Private Sub RegistrationLoadRegistryPRIROLOR()
        '-------------------------------------------------------------------------------------------
        ' Load the registration data for the PRIROLOR previws version
        '-------------------------------------------------------------------------------------------
        On Error GoTo Denied

        ' Replaces the key from RegistrationLoadRegistry, so the two checks never share a key when
        ' each one loads first.
        TOOL_KEY_COMMON = AddQueue(9136)

        ' Same four value names as the other loader, read under a different subkey suffix.
        modCommon.regName = DoDecrypt(My.Computer.Registry.GetValue(AddQueue(8904) & pInfo.Company & AddQueue(8961) & pInfo.ProductNameShort & AddQueue(9187), AddQueue(9017), ""), TOOL_KEY_COMMON)
        modCommon.regCompany = DoDecrypt(My.Computer.Registry.GetValue(AddQueue(8904) & pInfo.Company & AddQueue(8961) & pInfo.ProductNameShort & AddQueue(9187), AddQueue(9026), ""), TOOL_KEY_COMMON)
        gRunnable = DoDecrypt(My.Computer.Registry.GetValue(AddQueue(8904) & pInfo.Company & AddQueue(8961) & pInfo.ProductNameShort & AddQueue(9187), AddQueue(9041), ""), TOOL_KEY_COMMON)
        modCommon.regExpiration = DoDecrypt(My.Computer.Registry.GetValue(AddQueue(8904) & pInfo.Company & AddQueue(8961) & pInfo.ProductNameShort & AddQueue(9187), AddQueue(9062), ""), TOOL_KEY_COMMON)
        Exit Sub

Denied:

        MessageBox.Show(Err.Description, AddQueue(9198))
        Exit Sub
    End Sub
    Friend Property Expiration() As String
        Get
            Return _Expiration
        End Get
        Set(ByVal value As String)
            _Expiration = value
        End Set
    End Property
	
	Private _Expiration As String
	
    Friend ReadOnly Property DongleSerial() As String
        Get
            ' The result depends on the current machine name, so it changes if the machine is
            ' renamed.
            DongleSerial = AddQueue(9259) & Environment.MachineName
        End Get
    End Property
	
	
	Friend Function CheckLicense() As Boolean
        '---------------------------------------------------------------------------------------
        ' See if the program is registered
        '---------------------------------------------------------------------------------------
        On Error GoTo Denied

        ' Must run before the comparison below, since it fills the registration fields and sets
        ' TOOL_KEY_COMMON.
        Call RegistrationLoadRegistry()

        ' Expiration may be empty here; only name, company and check code are required. A
        ' decryption failure also leaves "" and lands in this branch.
        If modCommon.regName = "" Or modCommon.regCompany = "" Or gRunnable = "" Then
            ' This product has not been registered yet
            CheckLicense = False
        Else
            ' Check registration data
            If Calculate(modCommon.regName & AddQueue(9288) & modCommon.regCompany & AddQueue(9288) & Environment.MachineName & AddQueue(9288) & modCommon.regExpiration, gRunnable, TOOL_KEY_COMMON) Then
                ' Registration data is valid
                ' Check Expiry
                If modCommon.regExpiration <> "" Then
                    ' Valid when the day count from now to the expiration is between 0 and 65: an
                    ' expiration 30 days ahead passes, one 70 days ahead or one yesterday fails. A
                    ' date that does not fit the format throws and goes to Denied.
                    If DateDiff(DateInterval.Day, System.DateTime.Now, DateTime.ParseExact(modCommon.regExpiration, AddQueue(9291), System.Globalization.DateTimeFormatInfo.InvariantInfo)) > 65 Or DateDiff(DateInterval.Day, System.DateTime.Now, DateTime.ParseExact(modCommon.regExpiration, AddQueue(9291), System.Globalization.DateTimeFormatInfo.InvariantInfo)) < 0 Then ' This program has expired
                        CheckLicense = False
                    Else
                        ' This product is still viable
                        CheckLicense = True
                    End If
                Else
                    ' No expiration
                    CheckLicense = True
                End If
            Else
                ' Registration data is invalid
                CheckLicense = False
            End If
        End If
        Exit Function

' Reached on any runtime error in the check, including a failed date parse, and always returns
' False after showing the error.
Denied:

        MessageBox.Show(Err.Description, AddQueue(9312))
        CheckLicense = False
        Exit Function
    End Function

    ''' <summary>
    ''' Runs the same checks as CheckLicense against the values and key loaded by
    ''' RegistrationLoadRegistryPRIROLOR.
    ''' </summary>
    Friend Function CheckLicensePRIROLOR() As Boolean
        '---------------------------------------------------------------------------------------
        ' See if the program is registered
        '---------------------------------------------------------------------------------------
        On Error GoTo Denied

        Call RegistrationLoadRegistryPRIROLOR()

        If modCommon.regName = "" Or modCommon.regCompany = "" Or gRunnable = "" Then
            ' This product has not been registered yet
            CheckLicensePRIROLOR = False
        Else
            ' Check registration data
            If Calculate(modCommon.regName & AddQueue(9288) & modCommon.regCompany & AddQueue(9288) & Environment.MachineName & AddQueue(9288) & modCommon.regExpiration, gRunnable, TOOL_KEY_COMMON) Then
                ' Registration data is valid
                ' Check Expiry
                If modCommon.regExpiration <> "" Then
                    ' Same window as CheckLicense: a day count above 65 or below 0 fails.
                    If DateDiff(DateInterval.Day, System.DateTime.Now, DateTime.ParseExact(modCommon.regExpiration, AddQueue(9291), System.Globalization.DateTimeFormatInfo.InvariantInfo)) > 65 Or DateDiff(DateInterval.Day, System.DateTime.Now, DateTime.ParseExact(modCommon.regExpiration, AddQueue(9291), System.Globalization.DateTimeFormatInfo.InvariantInfo)) < 0 Then ' This program has expired
                        CheckLicensePRIROLOR = False
                    Else
                        ' This product is still viable
                        CheckLicensePRIROLOR = True
                    End If
                Else
                    ' No expiration
                    CheckLicensePRIROLOR = True
                End If
            Else
                ' Registration data is invalid
                CheckLicensePRIROLOR = False
            End If
        End If
        Exit Function

Denied:

        MessageBox.Show(Err.Description, AddQueue(9341))
        CheckLicensePRIROLOR = False
        Exit Function
    End Function
	
	
	''' <summary>
	''' Turns a decryption exception into an empty result after showing a message box, which the
	''' checks then treat as missing registration data.
	''' </summary>
	Private Function DoDecrypt(ByRef Data As String, ByVal strKey As String) As String
		Try
			DoDecrypt = DecryptString128Bit(Data, strKey)
		Catch ex As Exception
			Dim DlgResult As DialogResult = MessageBox.Show(ex.Message, AddQueue(9378))
			DoDecrypt = ""
		End Try
	End Function
	
	Private Function Calculate(ByVal strData As String, ByVal strReg As String, ByVal strKey As String) As Boolean
		' Encrypt, compare with registration data (strReg)
		On Error GoTo Failed
		
		' Because the machine name is part of the encrypted text, a stored check code only matches
		' on the machine whose name was used to make it; any error here gives False.
		If psEncrypt(strData, strKey) = strReg Then
			Calculate = True
		Else
			Calculate = False
		End If
		
		Exit Function
Failed: 
		Calculate = False
		Exit Function
    End Function
End Class
End Namespace
