' Turns a header-prefixed stream into a byte array, DES-decrypting and then Deflate-decompressing
' the payload as the header selects. GenerateDisk reuses two shared static MemoryStream buffers,
' so RemoveBookmark runs it under a lock. SortDockingPane retries without the lock on
' HostProtectionException. An untransformed payload comes back as the stream's remaining bytes.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Namespace MailDaemonManager
Friend NotInheritable Class DriveStack
Private Shared lockObject As New Object()
Private Shared decryptedCapacity As Integer = Int32.MaxValue
Private Shared decompressedCapacity As Integer = Int32.MinValue
Private Shared ms_private As New MemoryStream(0)
Private Shared ms_decompressed As New MemoryStream(0)
Private Shared reservedByte As Byte
Private Shared Function GetAssemblyName(a As System.Reflection.Assembly) As String
Dim str As String = a.FullName
Dim idx As Integer = str.IndexOf(","c)
If idx >= 0 Then str = str.Substring(0, idx)
Return str
End Function
Private Shared Function GetPublicKeyToken(a As System.Reflection.Assembly) As Byte()
Try
Dim name As String = a.FullName
Dim idx As Integer = name.IndexOf("PublicKeyToken=")
If idx < 0 Then
idx = name.IndexOf("publickeytoken=")
End If
If idx < 0 Then Return Nothing
' This skips the 15 characters of the marker, and a value beginning with n, as in null, gives
' Nothing.
idx += 15
If name(idx) = "n"c OrElse name(idx) = "N"c Then Return Nothing
Dim s As String = name.Substring(idx, 16)
Dim value As Long = Long.Parse(s, System.Globalization.NumberStyles.HexNumber)
Dim b = BitConverter.GetBytes(value)
' Example: 0102030405060708 parses to 0x0102030405060708, GetBytes on a little-endian platform
' yields 08 down to 01, and reversing restores 01 through 08.
Array.Reverse(b)
Return b
Catch
End Try
Return Nothing
End Function
Public Sub New()
End Sub
Friend Shared Function RemoveBookmark(stream As Stream) As Byte()
Dim result As Byte()
SyncLock lockObject
result = GenerateDisk(97L, stream)
End SyncLock
Return result
End Function
Friend Shared Function SortDockingPane(allowWriting As Long, stream As Stream) As Byte()
Try
Return RemoveBookmark(stream)
Catch generatedExceptionName As System.Security.HostProtectionException
Return GenerateDisk(97L, stream)
End Try
End Function
Friend Shared Function GenerateDisk(allowWriting As Long, stream As Stream) As Byte()
Dim s As Stream = stream
Dim private_result As MemoryStream = Nothing
Dim bitFlags As UShort = CUShort(stream.ReadByte())
' Because the first byte is inverted, a stage runs when its bit is clear in the stored byte. Bit 1
' selects decryption and bit 3 selects decompression, and the next two bytes are skipped.
bitFlags = Not bitFlags
For i = 1 To 2
stream.ReadByte()
Next
If (bitFlags And (1 << 1)) <> 0 Then
Dim deskey As New System.Security.Cryptography.DESCryptoServiceProvider()
Dim iv(7) As Byte
Dim bcp As Integer = stream.Read(iv, 0, 8)
deskey.IV = iv
Dim rgbKey(7) As Byte

stream.Read(rgbKey, 0, 8)
Dim allZeros As Boolean = True
For Each k In rgbKey
If k <> 0 Then
allZeros = False
Exit For
End If
Next
' When every key byte read is zero, the key is taken from the executing assembly's public key
' token instead.
If allZeros Then
rgbKey = GetPublicKeyToken(System.Reflection.Assembly.GetExecutingAssembly())
End If

deskey.Key = rgbKey
If ms_private Is Nothing Then
If decryptedCapacity = Int32.MaxValue Then
ms_private.Capacity = CInt(stream.Length)
Else
ms_private.Capacity = decryptedCapacity
End If
End If
ms_private.Position = 0
Dim decryptor As System.Security.Cryptography.ICryptoTransform = deskey.CreateDecryptor()
Dim blockSize As Integer = decryptor.InputBlockSize
Dim outputSize As Integer = decryptor.OutputBlockSize
Dim temp1(outputSize - 1) As Byte
Dim temp2(blockSize - 1) As Byte
Dim bytesRead As Integer
Dim bytesWritten As Integer
Dim origpos As Integer = CInt(stream.Position)
' Whole blocks are transformed while more than one block's worth remains. The tail goes through
' TransformFinalBlock, which handles the padding.
Do While origpos + blockSize < stream.Length
bytesRead = stream.Read(temp2, 0, blockSize)
bytesWritten = decryptor.TransformBlock(temp2, 0, blockSize, temp1, 0)
ms_private.Write(temp1, 0, bytesWritten)
origpos += blockSize
Loop
bytesRead = stream.Read(temp2, 0, CInt(stream.Length - origpos))
Dim finalBlock() As Byte = decryptor.TransformFinalBlock(temp2, 0, CInt(stream.Length - origpos))
ms_private.Write(finalBlock, 0, finalBlock.Length)
' Decompression then reads from the decrypted buffer, rewound to its start.
s = ms_private
s.Position = 0
private_result = ms_private
End If
If (bitFlags And (1 << 3)) <> 0 Then

' A decompression failure is swallowed, leaving private_result as the decrypted buffer or Nothing.
Try
If ms_decompressed Is Nothing Then
If decompressedCapacity = Int32.MinValue Then
ms_decompressed.Capacity = CInt(s.Length) * 2
Else
ms_decompressed.Capacity = decompressedCapacity
End If
End If
ms_decompressed.Position = 0
Dim dstrm As New System.IO.Compression.DeflateStream(s, System.IO.Compression.CompressionMode.Decompress)
Dim cbRead As Integer
Dim bufferSize As Integer = 1000
Dim buffer(bufferSize - 1) As Byte
Do
cbRead = dstrm.Read(buffer, 0, bufferSize)
If cbRead > 0 Then
ms_decompressed.Write(buffer, 0, cbRead)
End If
Loop While cbRead >= bufferSize
private_result = ms_decompressed
Catch
End Try
End If
If private_result IsNot Nothing Then
Return private_result.ToArray()
End If
' This is reached only when neither stage produced a result, and it returns what is left of the
' original stream from its current position.
Dim ambientResult(CInt(stream.Length - stream.Position) - 1) As Byte
Dim len As Integer = stream.Read(ambientResult, 0, ambientResult.Length)
Return ambientResult
End Function
End Class
End Namespace
