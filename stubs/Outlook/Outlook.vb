' Stands in for Microsoft Outlook's object model (Microsoft.Office.Interop.Outlook; Outlook is a host
' program driven through COM and cannot be had here): only the types and members the built code calls,
' working on a message store on disk. Root: the folder named by the environment variable
' OUTLOOK_STORE (default ~/OutlookStore). A profile is a folder under it, an Outlook folder a
' sub-folder (FolderPath \\<profile>\Inbox\...), a message a *.mail file (see Items.vb).
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Enum OlDefaultFolders
        olFolderOutbox = 4
        olFolderInbox = 6
    End Enum

    ''' <summary>Declared by the daemon, never used.</summary>
    Public Class Explorer
    End Class

    <ProgId("Outlook.Application")>
    Public Class Application
        Private ReadOnly Ns As New [NameSpace]

        Public Function GetNamespace(Type As String) As [NameSpace]
            Return Ns
        End Function

        ''' <summary>A new, unsaved message of the logged-on profile.</summary>
        Public Function CreateItem(ItemType As OlItemType) As Object
            Return New MailItem(Ns.Root)
        End Function

        Public ReadOnly Property Version As String
            Get
                Return GetType(Application).Assembly.GetName().Version.ToString()
            End Get
        End Property

        Public Sub Quit()
            Ns.Logoff()
        End Sub
    End Class

    Public Class [NameSpace]
        Private Profile As String

        Friend Shared Function StoreRoot() As String
            Dim s As String = Environment.GetEnvironmentVariable("OUTLOOK_STORE")
            If String.IsNullOrEmpty(s) Then s = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "OutlookStore")
            Return s
        End Function

        ''' <summary>The logged-on profile's folder.</summary>
        Friend ReadOnly Property Root As String
            Get
                If Profile Is Nothing Then Throw New COMException("Not logged on.")
                Return Profile
            End Get
        End Property

        Public Sub Logon(Optional Profile As Object = Nothing, Optional Password As Object = Nothing, Optional ShowDialog As Object = Nothing, Optional NewSession As Object = Nothing)
            Dim d As String = Path.Combine(StoreRoot(), CStr(Profile))
            If CStr(Profile) = "" OrElse Not Directory.Exists(d) Then Throw New COMException("Profile [" & CStr(Profile) & "] not found in the message store " & StoreRoot() & ".")
            Me.Profile = Path.GetFullPath(d)
        End Sub

        Public Sub Logoff()
            Profile = Nothing
        End Sub

        ''' <summary>The stores: one, the profile's own, named after it.</summary>
        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders(Nothing, New List(Of MAPIFolder) From {New MAPIFolder(Root, Root)})
            End Get
        End Property

        Public Function GetDefaultFolder(FolderType As OlDefaultFolders) As MAPIFolder
            Return New MAPIFolder(Root, Directory.CreateDirectory(Path.Combine(Root, If(FolderType = OlDefaultFolders.olFolderOutbox, "Outbox", "Inbox"))).FullName)
        End Function
    End Class

    Public Class Folders
        Implements IEnumerable
        Private ReadOnly Parent As MAPIFolder
        Private ReadOnly List As List(Of MAPIFolder)

        Friend Sub New(Parent As MAPIFolder, List As List(Of MAPIFolder))
            Me.Parent = Parent
            Me.List = List
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Name As String) As MAPIFolder
            Get
                Dim f As MAPIFolder = List.Find(Function(x) String.Equals(x.Name, Name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw New COMException("The folder [" & Name & "] could not be found.")
                Return f
            End Get
        End Property

        Public Function Add(Name As String) As MAPIFolder
            Dim d As String = Path.Combine(Parent.Dir, Name)
            If Directory.Exists(d) Then Throw New COMException("The folder [" & Name & "] already exists.")
            Return New MAPIFolder(Parent.Root, Directory.CreateDirectory(d).FullName)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class MAPIFolder
        Friend ReadOnly Root, Dir As String

        Friend Sub New(Root As String, Dir As String)
            Me.Root = Root
            Me.Dir = Dir
        End Sub

        Friend ReadOnly Property Name As String
            Get
                Return Path.GetFileName(Dir)
            End Get
        End Property

        Public ReadOnly Property FolderPath As String
            Get
                Return "\\" & Path.GetFileName(Root) & Dir.Substring(Root.Length).Replace(Path.DirectorySeparatorChar, "\"c)
            End Get
        End Property

        ''' <summary>Sub-folders; a message's attachment folder (*.attachments) is none.</summary>
        Public ReadOnly Property Folders As Folders
            Get
                Dim l As New List(Of MAPIFolder)
                For Each d As String In Directory.GetDirectories(Dir).OrderBy(Function(x) x, StringComparer.Ordinal)
                    If Not d.EndsWith(".attachments") Then l.Add(New MAPIFolder(Root, d))
                Next
                Return New Folders(Me, l)
            End Get
        End Property

        ''' <summary>The messages (*.mail) as they are now, by file name.</summary>
        Public ReadOnly Property Items As List(Of Object)
            Get
                Return Directory.GetFiles(Dir, "*.mail").OrderBy(Function(x) x, StringComparer.Ordinal).Select(Function(f) CObj(StoreItem.Load(Root, f))).ToList()
            End Get
        End Property
    End Class

End Namespace
