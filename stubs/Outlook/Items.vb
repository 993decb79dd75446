' Stands in for Outlook's message items and attachments (Microsoft.Office.Interop.Outlook; Outlook is a
' host program driven through COM): only the members the built code calls, each working on the files
' of the message store (see Outlook.vb). A message is a plain UTF-8 file <name>.mail, written by the
' store or by hand: header lines "Name: value", an empty line, then the body, e.g.
'   MessageClass: IPM.Note          (REPORT.<...> makes a ReportItem; left out: a MailItem)
'   SenderName: Ann Example
'   SenderEmailAddress: ann@example.com
'   To: bob@example.com; carl@example.com
'   Subject: Monthly report
'   ReceivedTime: 2024-05-01 10:00:00
'   CreationTime: 2024-05-01 09:59:00
'   UnRead: True                    (left out: True)
'   Categories: Reports
'
'   Body text...
' Its attachments are the files in the folder <name>.attachments beside it.
Imports System.Globalization
Imports System.IO

Namespace Microsoft.Office.Interop.Outlook

    ''' <summary>One message of the store: its file, headers, body and attachment files.</summary>
    Public MustInherit Class StoreItem
        Friend Root As String           ' the profile's folder
        Friend File As String           ' Nothing until written
        Friend Headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Friend Attached As New List(Of String)
        Private mBody As String = ""

        ''' <summary>A new message of the profile, not yet written.</summary>
        Friend Sub New(Root As String)
            Me.Root = Root
            Headers("SenderName") = Path.GetFileName(Root)
            Headers("CreationTime") = Stamp(Date.Now)
            Headers("UnRead") = "False"
        End Sub

        Friend Shared Function Load(Root As String, File As String) As StoreItem
            Dim lines() As String = IO.File.ReadAllLines(File)
            Dim h As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim n As Integer = 0
            While n < lines.Length AndAlso lines(n).Trim() <> ""
                Dim c As Integer = lines(n).IndexOf(":"c)
                If c > 0 Then h(lines(n).Substring(0, c).Trim()) = lines(n).Substring(c + 1).Trim()
                n += 1
            End While
            Dim m As StoreItem = If(h.ContainsKey("MessageClass") AndAlso h("MessageClass").StartsWith("REPORT.", StringComparison.OrdinalIgnoreCase), CType(New ReportItem(Root), StoreItem), New MailItem(Root))
            m.Headers = h
            m.mBody = String.Join(vbCrLf, lines.Skip(n + 1))
            m.File = File
            If Directory.Exists(AttDir(File)) Then m.Attached = Directory.GetFiles(AttDir(File)).OrderBy(Function(x) x, StringComparer.Ordinal).ToList()
            Return m
        End Function

        Friend Shared Function Stamp(d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        Friend Shared Function AttDir(File As String) As String
            Return Path.ChangeExtension(File, ".attachments")
        End Function

        Friend Function H(Name As String) As String
            Dim v As String = Nothing
            Headers.TryGetValue(Name, v)
            Return If(v, "")
        End Function

        ''' <summary>Writes the message file to Target and copies the attachments beside it.</summary>
        Friend Sub WriteTo(Target As String)
            IO.File.WriteAllText(Target, String.Join(vbCrLf, Headers.Select(Function(kv) kv.Key & ": " & kv.Value.Replace(vbCr, " ").Replace(vbLf, " "))) & vbCrLf & vbCrLf & mBody)
            If Attached.Count = 0 Then Return
            Dim a As String = Directory.CreateDirectory(AttDir(Target)).FullName
            For Each f As String In Attached
                If Path.GetFullPath(f) <> Path.Combine(a, Path.GetFileName(f)) Then IO.File.Copy(f, Path.Combine(a, Path.GetFileName(f)), True)
            Next
        End Sub

        ''' <summary>Writes the message as a new file (unique name from Base) in Dir and makes that its place.</summary>
        Private Sub Place(Dir As String, Base As String)
            Directory.CreateDirectory(Dir)
            Dim t As String = Path.Combine(Dir, Base & ".mail")
            Dim n As Integer = 1
            While IO.File.Exists(t) OrElse Directory.Exists(AttDir(t))
                t = Path.Combine(Dir, Base & "-" & n & ".mail")
                n += 1
            End While
            WriteTo(t)
            Attached = Attached.Select(Function(f) Path.Combine(AttDir(t), Path.GetFileName(f))).ToList()
            File = t
        End Sub

        Private Function Base() As String
            Return If(File Is Nothing, Date.Now.ToString("yyyyMMdd-HHmmss-fff"), Path.GetFileNameWithoutExtension(File))
        End Function

        ''' <summary>Outlook's text form of the message.</summary>
        Friend Function AsText() As String
            Dim s As String = "From:" & vbTab & H("SenderName") & vbCrLf & "Sent:" & vbTab & H("ReceivedTime") & vbCrLf & "To:" & vbTab & H("To") & vbCrLf & "Subject:" & vbTab & Subject & vbCrLf
            If Attached.Count > 0 Then s &= "Attachments:" & vbTab & String.Join("; ", Attached.Select(Function(f) Path.GetFileName(f))) & vbCrLf
            Return s & vbCrLf & mBody
        End Function

        ''' <summary>Puts the message with its recipients (To) into the profile's Sent Items.</summary>
        Friend Sub Send()
            Headers("UnRead") = "False"
            Headers("ReceivedTime") = Stamp(Date.Now)
            Move(New MAPIFolder(Root, Path.Combine(Root, "Sent Items")))
        End Sub

        Public Property Subject As String
            Get
                Return H("Subject")
            End Get
            Set(value As String)
                Headers("Subject") = value
            End Set
        End Property

        Public Property Body As String
            Get
                Return mBody
            End Get
            Set(value As String)
                mBody = value
            End Set
        End Property

        Public Property Categories As String
            Get
                Return H("Categories")
            End Get
            Set(value As String)
                Headers("Categories") = value
            End Set
        End Property

        ''' <summary>Saved at once, as Outlook does with the read flag.</summary>
        Public Property UnRead As Boolean
            Get
                Return Not H("UnRead").Equals("False", StringComparison.OrdinalIgnoreCase)
            End Get
            Set(value As Boolean)
                Headers("UnRead") = value.ToString()
                If File IsNot Nothing Then WriteTo(File)
            End Set
        End Property

        ''' <summary>An unsaved message goes to the profile's Drafts.</summary>
        Public Sub Save()
            If File Is Nothing Then Place(Path.Combine(Root, "Drafts"), Base()) Else WriteTo(File)
        End Sub

        ''' <summary>A duplicate in the same folder.</summary>
        Public Function Copy() As Object
            If File Is Nothing Then Save()
            Dim c As StoreItem = DirectCast(MemberwiseClone(), StoreItem)
            c.Headers = New Dictionary(Of String, String)(Headers, StringComparer.OrdinalIgnoreCase)
            c.Place(Path.GetDirectoryName(File), Base())
            Return c
        End Function

        Public Function Move(DestFldr As MAPIFolder) As Object
            Dim old As String = File
            Place(DestFldr.Dir, Base())
            If old IsNot Nothing Then Remove(old)
            Return Me
        End Function

        Public Sub Delete()
            Remove(File)
            File = Nothing
        End Sub

        Private Shared Sub Remove(File As String)
            IO.File.Delete(File)
            If Directory.Exists(AttDir(File)) Then Directory.Delete(AttDir(File), True)
        End Sub
    End Class

    Public Class MailItem
        Inherits StoreItem

        Friend Sub New(Root As String)
            MyBase.New(Root)
        End Sub

        ''' <summary>From the header; a hand-written message without one: the file's time.</summary>
        Public ReadOnly Property ReceivedTime As Date
            Get
                If H("ReceivedTime") = "" Then Return IO.File.GetLastWriteTime(File)
                Return Date.Parse(H("ReceivedTime"), CultureInfo.InvariantCulture)
            End Get
        End Property

        ''' <summary>A new, unsaved message carrying this one's text and attachments.</summary>
        Public Function Forward() As MailItem
            Dim f As New MailItem(Root)
            f.Subject = "FW: " & Subject
            f.Body = vbCrLf & "-----Original Message-----" & vbCrLf & AsText()
            f.Attached.AddRange(Attached)
            Return f
        End Function
    End Class

    Public Class ReportItem
        Inherits StoreItem

        Friend Sub New(Root As String)
            MyBase.New(Root)
        End Sub
    End Class

    Public Class Attachments
        Private ReadOnly M As StoreItem

        Friend Sub New(M As StoreItem)
            Me.M = M
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return M.Attached.Count
            End Get
        End Property

        ''' <summary>1-based.</summary>
        Default Public ReadOnly Property Item(Index As Integer) As Attachment
            Get
                Return New Attachment(M.Attached(Index - 1))
            End Get
        End Property

        ''' <summary>Kept with the message when it is next saved or sent.</summary>
        Public Function Add(Source As String) As Attachment
            M.Attached.Add(Path.GetFullPath(Source))
            Return Item(Count)
        End Function
    End Class

    Public Class Attachment
        Private ReadOnly F As String

        Friend Sub New(F As String)
            Me.F = F
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return Path.GetFileName(F)
            End Get
        End Property

        Public ReadOnly Property Size As Integer
            Get
                Return CInt(New FileInfo(F).Length)
            End Get
        End Property

        Public Sub SaveAsFile(Path As String)
            IO.File.Copy(F, Path, True)
        End Sub
    End Class

End Namespace
