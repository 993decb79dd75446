Imports System.IO
Imports System.Security.Cryptography
Imports System.IO.Compression
Imports System.Reflection

''' <summary>
''' Layout of a resource: one header byte stored bit-inverted, two ignored bytes, then for encrypted
''' data an 8-byte IV and an 8-byte key, then the payload.
''' </summary>
Friend NotInheritable Class ResourceDecoder

    ' HeaderMask
    '   2   = encrypted 
    '   8   = compression
    Private Shared ReadOnly syncRoot As Object = New Object
    Private Shared ReadOnly decryptCapacity As Integer = Int32.MaxValue
    Private Shared ReadOnly decompressCapacity As Integer = Int32.MinValue
    ''' <summary>
    ''' These buffers are shared by all calls and reused on each decode. Only DecodeSynchronized
    ''' serialises access to them.
    ''' </summary>
    Private Shared ReadOnly decrypted As MemoryStream = New MemoryStream(0)
    Private Shared ReadOnly uncompressed As MemoryStream = New MemoryStream(0)
    Private Shared ReadOnly reservedFlags As Byte

    Private Shared Function GetAssemblyName(ByVal asm As Assembly) As String
        Dim fullName As String = asm.FullName
        Dim ix As Integer = fullName.IndexOf(","c)
        If ix >= 0 Then
            fullName = fullName.Substring(0, ix)
        End If

        Return fullName
    End Function

    ''' <summary>
    ''' Returns the token bytes in the order written in the name. Example: "0123456789abcdef" gives
    ''' 01 23 45 67 89 AB CD EF. Returns Nothing when there is no token, the token is "null", or
    ''' parsing fails.
    ''' </summary>
    Private Shared Function GetPublicKeyToken(ByVal asm As Assembly) As Byte()
        Try
            Dim fullName As String = asm.FullName
            Dim ix As Integer = fullName.IndexOf("PublicKeyToken=")
            If ix < 0 Then
                ix = fullName.IndexOf("publickeytoken=")
            End If

            If ix < 0 Then
                Return Nothing
            End If

            ' 15 is the length of "PublicKeyToken=", so ix now points at the first hex digit.
            ix += 15

            If (fullName(ix) = "n"c) OrElse (fullName(ix) = "N"c) Then
                Return Nothing
            End If

            Dim tokenText As String = fullName.Substring(ix, 16)
            Dim tokenValue As Long = Long.Parse(tokenText, Globalization.NumberStyles.HexNumber)
            Dim token As Byte() = BitConverter.GetBytes(tokenValue)
            Array.Reverse(token)

            Return token

        Catch
            ' intentionally blank
        End Try

        Return Nothing
    End Function

    Friend Shared Function DecodeSynchronized(ByVal source As Stream) As Byte()
        ' Code locking done here
        Dim result As Byte()
        SyncLock ResourceDecoder.syncRoot
            result = DecodeStream(97L, source)
        End SyncLock

        Return result
    End Function

    ''' <summary>
    ''' Decodes under the lock when the host allows it, and without the lock when it raises
    ''' HostProtectionException.
    ''' </summary>
    Friend Shared Function Decode(ByVal size As Long, ByVal source As Stream) As Byte()
        Try
            Return DecodeSynchronized(source)
        Catch e As System.Security.HostProtectionException
            ' Locking is not permitted by the host, decode without it
        End Try

        Return DecodeStream(97L, source)
    End Function

    Friend Shared Function DecodeStream(ByVal size As Long, ByVal source As Stream) As Byte()
        Dim compressed As Stream = source
        Dim result As MemoryStream = Nothing

        ' Read header Byte
        Dim h As UInt16 = CUShort(source.ReadByte() And &HFFFF)

        ' Invert (Ones-complement) the bits of the header.
        h = Not (h)

        ' First byte is header, skip the rest
        For ix As Integer = 1 To 2
            Dim b As Integer = source.ReadByte()
        Next ' ix

        ' Example: a stored header &HF5 inverts to low bits &H0A, so both bit 2 and bit 8 are set.
        ' At end of stream ReadByte gives -1, which inverts to zero, so neither stage runs.
        If (h And 2) <> 0 Then
            ' Read the seed for the IV part of Cipher-Block-Chaining
            Dim des As DESCryptoServiceProvider = New DESCryptoServiceProvider()
            Dim iv_bytes As Byte() = New Byte(8 - 1) {}
            Dim readCount As Integer = source.Read(iv_bytes, 0, 8)
            des.IV = iv_bytes

            ' Read the secret key, if its Empty use embedded key
            Dim key_bytes As Byte() = New Byte(8 - 1) {}
            source.Read(key_bytes, 0, 8)

            ' Determine if we are using the stream dependent key or the embedded key
            Dim keyEmpty As Boolean = True
            For Each b As Byte In key_bytes
                If b <> 0 Then
                    keyEmpty = False
                    Exit For
                End If
            Next
            If keyEmpty = True Then
                ' Use the public key token of the executing assembly
                key_bytes = GetPublicKeyToken(System.Reflection.Assembly.GetExecutingAssembly())
            End If

            des.Key = key_bytes

            ' Setup working memory with estimation
            If (decrypted Is Nothing) Then
                If ResourceDecoder.decryptCapacity = Int32.MaxValue Then
                    decrypted.Capacity = CInt(source.Length)
                Else
                    decrypted.Capacity = ResourceDecoder.decryptCapacity
                End If
            End If

            ' Assumes we start from beginning of stream
            decrypted.Position = 0

            ' Decrypt the stream
            Dim decryptor As ICryptoTransform = des.CreateDecryptor()
            Dim inputBlockSize As Integer = decryptor.InputBlockSize
            Dim outputBlockSize As Integer = decryptor.OutputBlockSize
            Dim outputBlock As Byte() = New Byte(outputBlockSize - 1) {}
            Dim inputBlock As Byte() = New Byte(inputBlockSize - 1) {}

            ' Read as much data as possible
            Dim position As Integer = CInt(source.Position)
            ' The strict < leaves the last 1 to InputBlockSize bytes for TransformFinalBlock,
            ' which removes the padding. Example: with 8-byte blocks and the payload running from
            ' 19 to 43, blocks start at 19 and 27, and the last 8 bytes are finalised.
            While position + inputBlockSize < source.Length
                source.Read(inputBlock, 0, inputBlockSize)
                Dim count As Integer = decryptor.TransformBlock(inputBlock, 0, inputBlockSize, outputBlock, 0)
                decrypted.Write(outputBlock, 0, count)
                position += inputBlockSize
            End While

            ' Read the final block
            readCount = source.Read(inputBlock, 0, CInt(source.Length - position))
            Dim finalBlock As Byte() = decryptor.TransformFinalBlock(inputBlock, 0, CInt(source.Length - position))
            decrypted.Write(finalBlock, 0, finalBlock.Length)

            ' All data read and written to decrypted memoryStream for next stage
            compressed = decrypted
            ' DeflateStream reads from the current position, so the decrypted data must be rewound
            ' first.
            compressed.Position = 0

            result = decrypted
        End If

        If (h And 8) <> 0 Then
            ' Any exception here is discarded. result then keeps the decrypted stream, or stays
            ' Nothing.
            Try
                ' Decompress the stream
                If (uncompressed Is Nothing) Then
                    If ResourceDecoder.decompressCapacity = Int32.MinValue Then
                        uncompressed.Capacity = CInt(compressed.Length) * 2
                    Else
                        uncompressed.Capacity = ResourceDecoder.decompressCapacity
                    End If
                End If

                ' Assumes we start from beginning of stream
                uncompressed.Position = 0

                Dim inflater As System.IO.Compression.DeflateStream = New System.IO.Compression.DeflateStream(compressed, System.IO.Compression.CompressionMode.Decompress)
                Dim BLOCK_SIZE As Integer = 1000
                Dim buffer As Byte() = New Byte(BLOCK_SIZE - 1) {}
                Dim cnt As Integer

                ' Read as much data as possible
                Do
                    cnt = inflater.Read(buffer, 0, BLOCK_SIZE)
                    If cnt > 0 Then
                        uncompressed.Write(buffer, 0, cnt)
                    End If
                Loop While cnt >= BLOCK_SIZE

                result = uncompressed
            Catch ex As Exception
            End Try
        End If

        If result IsNot Nothing Then
            ' ToArray copies the stream contents, so the caller does not share the buffer.
            Return result.ToArray()
        Else
            ' Resources that are neither encrypted nor compressed flow here
            Dim remaining As Byte() = New Byte(source.Length - source.Position - 1) {}
            Dim bytesRead As Integer = source.Read(remaining, 0, remaining.Length)
            Return remaining
        End If
    End Function
End Class
