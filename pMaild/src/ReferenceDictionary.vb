' Loads one embedded resource into a shared byte table the first time StringTable is used, passing
' it through ResourceDecoder.Decode, and returns interned strings read at fixed byte offsets in
' that table. Mailbox and Task are plain field holders whose text defaults come from the table, so
' constructing either one first forces the table to load. Each entry is a big-endian length prefix
' of one, two or four bytes, followed by that many bytes of little-endian UTF-16 text.
Imports System.IO
Imports System.Reflection

Friend NotInheritable Class StringTable
    ''' <summary>
    ''' Holds the decoded table; every offset passed to GetString is a byte index into it and must
    ''' point at a length prefix.
    ''' </summary>
    Friend Shared ReadOnly data As Byte()

    ''' <summary>
    ''' Runs once, before the first use of data or GetString, so the table is ready for the field
    ''' initializers below.
    ''' </summary>
    Shared Sub New()
        If data Is Nothing Then
            ' The resource name is stored as Base64 and turned into text through UTF-8 before the
            ' lookup.
            Dim name As String = "cE1haWxkJA=="
            Dim nameBytes As Byte() = Convert.FromBase64String(name)
            name = System.Text.Encoding.UTF8.GetString(nameBytes, 0, nameBytes.Length)
            Dim resource As Stream = Assembly.GetExecutingAssembly().GetManifestResourceStream(name)
            ' Decode skips a three-byte header and, depending on its flags, decrypts and/or
            ' inflates the rest before returning the bytes.
            data = ResourceDecoder.Decode(97L, resource)
        End If
    End Sub

    ''' <summary>
    ''' Reads the prefix at start_Offset, moves past it, then decodes that many bytes. For example,
    ''' prefix bytes 81 02 have the top bit set and bit 6 clear, so the length is (01 &lt;&lt; 8) Or
    ''' 02 = 258 bytes, which gives 129 characters.
    ''' </summary>
    Friend Shared Function GetString(ByVal start_Offset As Integer) As String
        Dim len_String As Integer = 0

        ' Evaluate the high order bits of the first byte to determine the byte count

        ' 7-bits, 1-byte
        If (data(start_Offset) And &H80) = 0 Then
            ' A clear top bit means the first byte is itself the length, from 0 to 127.
            len_String = data(start_Offset)
            start_Offset += 1
            ' 14-bits, 2-bytes
        ElseIf (data(start_Offset) And &H40) = 0 Then
            len_String = (data(start_Offset) And &H7F) << 8
            len_String = len_String Or data(start_Offset + 1)
            start_Offset += 2
            ' 30-bits, 4-bytes
        Else
            ' When the top two bits are set, the low six bits of the first byte and the next three
            ' bytes together form the length.
            len_String = (data(start_Offset) And &H3F) << 24
            len_String = len_String Or (data(start_Offset + 1) And &HFF) << 16
            len_String = len_String Or (data(start_Offset + 2) And &HFF) << 8
            len_String = len_String Or data(start_Offset + 3)
            start_Offset += 4
        End If

        ' A zero-length entry returns Empty without reading any bytes after the prefix.
        If len_String < 1 Then
            Return String.Empty
        End If

        ' Encoded in Little-Endian order (low bytes followed by high bytes) in "Unicode"
        Dim decode As String = System.Text.Encoding.Unicode.GetString(data, start_Offset, len_String)
        ' Interning makes repeated reads of the same offset return one shared instance.
        Return String.Intern(decode)
    End Function
End Class

#Region "Data Classes"

#Region "Mailbox"
''' <summary>
''' Holds a mailbox's name, profile and version text; only strVersion has a default, which is read
''' from the table.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend NotInheritable Class Mailbox
    Public strName As String
    Public strOutlookProfile As String
    Public strVersion As String = StringTable.GetString(9398)
End Class
#End Region
#Region "Task"
''' <summary>
''' Settings for one task, kept as public fields; Boolean defaults are set here, and text defaults
''' come from table offsets.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend NotInheritable Class Task
    Public strName As String
    Public strMailbox As String
    Public intEnabled As Boolean
    Public intProcessed As Long
    Public intErrors As Long
    Public strErrorFolder As String
    Public intMove2Error As Integer
    Public strErrorCategory As String
    Public strInboxOption As String = StringTable.GetString(9407)
    Public strInboxFolder As String
    Public intUnreadMailOnly As Boolean = True
    Public intAutoDeleteMessage As Boolean = False
    Public intMarkAsRead As Boolean = True
    Public intUseReceivedTime As Boolean = False
    Public strReceivedTimeValue As String = StringTable.GetString(9422)
    Public strFilterSenderName As String
    Public strFilterAddress As String
    Public strFilterSubject As String = StringTable.GetString(9425)
    Public strFilterAttachments As String
    Public intFiltersCS As Boolean = True
    Public strValidRunDays As String = StringTable.GetString(624)
    Public strValidRunHours As String = StringTable.GetString(639)
    Public intDoExport As Boolean = False
    Public strOutputDirectory As String
    Public intCreateDirectory As Boolean = True
    Public intSaveAttachments As Boolean = False
    Public intNumberAttachments As Boolean = False
    Public intExportAttachmentsToOutputDir As Boolean = False
    Public intExportType As Integer = 0
    Public strExportFilename As String
    Public intExportNumberFiles As Boolean = False
    Public intExportSaveMetaInfo As Boolean = False
    Public strExportMetaInfoFile As String
    Public intExportContent As Boolean = True
    Public intDoCopy As Boolean = False
    Public strCopyFolders As String
    Public intCopyAutoCreate As Boolean = True
    Public strCopyCategory As String
    Public intDoForward As Boolean = False
    Public strForwardRecipients As String
    ''' <summary>
    ''' Offset 9428 also seeds the notify and PRIROLOR mail options, so all three start as the same
    ''' interned text.
    ''' </summary>
    Public strForwardMailOption As String = StringTable.GetString(9428)
    Public strForwardMailName As String
    Public strForwardMailAddress As String
    Public intDoNotify As Boolean = False
    Public strNotifyRecipients As String
    Public strNotifySubject As String
    Public strNotifyMessageText As String
    Public strNotifyAttachment As String
    Public intNotifyFailOnError As Integer
    Public strNotifyMailOption As String = StringTable.GetString(9428)
    Public strNotifyMailName As String
    Public strNotifyMailAddress As String
    Public intDoMove As Boolean = False
    Public strOutputFolder As String
    Public intMoveAutoCreate As Boolean = True
    Public strMoveCategory As String
    Public intDoPRIROLOR As Boolean = False
    Public strPRIROLORDatabaseTarget As String
    Public strPRIROLORFileFormats As String = StringTable.GetString(9443)
    Public strPRIROLORDescriptionRE As String = StringTable.GetString(9494)
    Public strPRIROLOROutputDirectory As String
    Public strICTVsite As String
    Public intICTVnotify As Integer = 0
    Public strICTVnotifyMessageSubject As String
    Public strICTVnotifyMessage As String
    Public intICTVnotifySucces As Integer = 0
    Public strICTVnotifyMessageSuccesSubject As String
    Public strICTVnotifyMessageSucces As String
    ''' <summary>
    ''' The ICTV mail option also starts from offset 9428.
    ''' </summary>
    Public strICTVmailOption As String = StringTable.GetString(9428)
    ''' <summary>
    ''' Name and address start as empty strings, while most other text fields start as Nothing.
    ''' </summary>
    Public strICTVmailName As String = ""
    Public strICTVmailAddress As String = ""
    Public strICTVexportOption As String = StringTable.GetString(3934)

End Class
#End Region
#End Region
