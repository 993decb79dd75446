Namespace Configuration_Manager
Module modEncryption
    
    Dim lbtVector() As Byte = New Byte() {&HF0, &H3, &H2D, &H1D, &H0, _
                &H4C, &HAD, &H3B}

    Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String

        Dim bytebuff() As Byte
        Dim tripleDes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim clsx As New System.Security.Cryptography.MD5CryptoServiceProvider


        Try

            bytebuff = System.Convert.FromBase64String(sQueryString)
            tripleDes.Key = clsx.ComputeHash((New System.Text.ASCIIEncoding).GetBytes(lscryptoKey))
            tripleDes.IV = lbtVector

            psDecrypt = (New System.Text.ASCIIEncoding).GetString(tripleDes.CreateDecryptor.TransformFinalBlock(bytebuff, 0, bytebuff.Length))


        Catch Ex As Exception
            Throw Ex
        Finally

            tripleDes.Clear()
            clsx.Clear()
            tripleDes = Nothing
            clsx = Nothing

        End Try

    End Function

    Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String

        Dim bytebuff() As Byte
        Dim tripleDes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim clsx As New System.Security.Cryptography.MD5CryptoServiceProvider


        Try

            bytebuff = (New System.Text.ASCIIEncoding).GetBytes(sInputVal)
            tripleDes.Key = clsx.ComputeHash((New System.Text.ASCIIEncoding).GetBytes(lscryptoKey))
            tripleDes.IV = lbtVector

            sInputVal = System.Convert.ToBase64String(tripleDes.CreateEncryptor.TransformFinalBlock(bytebuff, 0, bytebuff.Length))
            Return sInputVal

        Catch ex As System.Security.Cryptography.CryptographicException
            Throw ex
        Catch ex As System.FormatException
            Throw ex
        Catch ex As Exception
            Throw ex
        Finally

            tripleDes.Clear()
            clsx.Clear()
            tripleDes = Nothing
            clsx = Nothing

        End Try

    End Function

    'NOTE* The Key can be any 32 char length value by default.
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String

        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncrypted() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemoryStream As New System.IO.MemoryStream
        Dim objCryptoStream As System.Security.Cryptography.CryptoStream
        Dim objRijndaelManaged As System.Security.Cryptography.RijndaelManaged

        ' Convert strings into byte arrays.
        ' Let us assume that strings only contain ASCII codes.
        ' If strings include Unicode characters, use Unicode, UTF7, or UTF8
        ' encoding.
        bytValue = New Byte(0) {}

        ' Strip any null character in string to make it encryption friendly
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray())

        ' Our symmetric encryption algorithm expects a 32 byte key. Therefore, we must
        ' truncate or pad (if necessary) our encryption key so that it is
        ' 32 bytes in length.
        intLength = Len(vstrEncryptionKey)
        If intLength >= 32 Then
            vstrEncryptionKey = Left(vstrEncryptionKey, 32)
        Else
            intLength = Len(vstrEncryptionKey)
            intRemaining = 32 - intLength
            vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, "8")
        End If

        bytEncrypted = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray())

        objRijndaelManaged = New System.Security.Cryptography.RijndaelManaged()

        'Create an encryptor and an encryption stream.
        Try
            objCryptoStream = New System.Security.Cryptography.CryptoStream(objMemoryStream, _
               objRijndaelManaged.CreateEncryptor(bytEncrypted, bytIV), _
               System.Security.Cryptography.CryptoStreamMode.Write)

            'Write the encrypted information to the stream.
            objCryptoStream.Write(bytKey, 0, bytKey.Length)
            objCryptoStream.FlushFinalBlock()

            'Give buffer the value from the stream.
            bytValue = objMemoryStream.ToArray()

            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
            'Nothing to do
        End Try

        'Return the encrypted result as a string.
        Return Convert.ToBase64String(bytValue)

    End Function

    'NOTE* The Key can be any 32 char length value by default.
    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String

        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim objRijndaelManaged As New System.Security.Cryptography.RijndaelManaged
        Dim objMemoryStream As System.IO.MemoryStream
        Dim objCryptoStream As System.Security.Cryptography.CryptoStream
        Dim bytDecryptionKey() As Byte
        Dim strReturnString As String = String.Empty
        Dim intLength As Integer
        Dim intRemaining As Integer


        Try
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

            ' Our symmetric encryption algorithm expects a 32 byte key. Therefore, we must
            ' truncate or pad (if necessary) our encryption key so that it is
            ' 32 bytes in length.
            intLength = Len(vstrDecryptionKey)
            If intLength >= 32 Then
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                intLength = Len(vstrDecryptionKey)
                intRemaining = 32 - intLength
                vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, "8")
            End If

            bytDecryptionKey = System.Text.Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray())

            ReDim bytTemp(bytDataToBeDecrypted.Length)

            objMemoryStream = New System.IO.MemoryStream(bytDataToBeDecrypted)

            ' Create a CryptoStream through which we are going to be
            ' pumping our data.
            ' CryptoStreamMode.Read means that we are going to be
            ' reading data out of the stream (decrypting).
            Try
                objCryptoStream = New System.Security.Cryptography.CryptoStream(objMemoryStream, _
                    objRijndaelManaged.CreateDecryptor(bytDecryptionKey, bytIV), _
                    System.Security.Cryptography.CryptoStreamMode.Read)

                ' Read the data out of the crypto stream.
                Dim i As Integer = objCryptoStream.Read(bytTemp, 0, bytTemp.Length)

                ' Close the streams.
                objCryptoStream.FlushFinalBlock()
                objMemoryStream.Close()
                objCryptoStream.Close()
            Catch
                'Nothing to do
            End Try

            ' Return the decrypted data.
            strReturnString = System.Text.Encoding.Default.GetString(bytTemp)

        Catch theException As Exception
            strReturnString = ""
        End Try

        Return StripNullCharacters(strReturnString)

    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String

        Dim intPosition As Integer
        Dim strReturnString As String

        Try
            intPosition = 1
            strReturnString = vstrStringWithNulls

            Do While intPosition > 0
                intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)

                If intPosition > 0 Then
                    strReturnString = Left$(strReturnString, intPosition - 1) & _
                        Right$(strReturnString, Len(strReturnString) - intPosition)
                End If

                If intPosition > strReturnString.Length Then
                    Exit Do
                End If
            Loop

            Return strReturnString

        Catch ex As Exception
            Return ""
        End Try

    End Function

End Module
End Namespace
