' Stands in for Redemption (a COM library giving safe access to Outlook's messages; not to be had
' here): only the types and members the built code calls, working on the Outlook stand-in's message
' store (stubs/Outlook).
Imports System.IO
Imports System.Net
Imports System.Text
Imports Microsoft.Office.Interop.Outlook

Namespace Redemption

    Public Enum rdoSaveAsType
        olTXT = 0
        olRTF = 1
        olTemplate = 2
        olMSG = 3
        olHTML = 5
    End Enum

    Public Enum FlushQueuesEnum
        fqUpload = 1
        fqDownload = 2
    End Enum

    ''' <summary>Send delivers at once into Sent Items, so the Outbox stays empty: no queue to flush, nothing to release.</summary>
    Public Class MAPIUtils
        Public Sub DeliverNow(Optional Flags As FlushQueuesEnum = 0, Optional ParentWndHandle As Integer = 0)
        End Sub

        Public Sub Cleanup()
        End Sub
    End Class

    Public Class Recipients
        Private ReadOnly M As StoreItem

        Friend Sub New(M As StoreItem)
            Me.M = M
        End Sub

        ''' <summary>Appends to the message's To.</summary>
        Public Sub Add(Name As String)
            M.Headers("To") = If(M.H("To") = "", Name, M.H("To") & "; " & Name)
        End Sub
    End Class

    Public Class SafeMailItem
        Private M As StoreItem

        Public Property Item As Object
            Get
                Return M
            End Get
            Set(value As Object)
                M = DirectCast(value, StoreItem)
            End Set
        End Property

        Public ReadOnly Property Attachments As Attachments
            Get
                Return New Attachments(M)
            End Get
        End Property

        Public ReadOnly Property Recipients As Recipients
            Get
                Return New Recipients(M)
            End Get
        End Property

        Public ReadOnly Property SenderName As String
            Get
                Return M.H("SenderName")
            End Get
        End Property

        Public ReadOnly Property SenderEmailAddress As String
            Get
                Return M.H("SenderEmailAddress")
            End Get
        End Property

        ''' <summary>Puts the message with its recipients into the profile's Sent Items.</summary>
        Public Sub Send()
            M.Send()
        End Sub

        ''' <summary>Text, HTML and RTF as such; MSG and template as the store's own message file with its attachments beside it.</summary>
        Public Sub SaveAs(Path As String, Optional Type As rdoSaveAsType = rdoSaveAsType.olMSG)
            Select Case Type
                Case rdoSaveAsType.olTXT
                    File.WriteAllText(Path, M.AsText())
                Case rdoSaveAsType.olHTML
                    File.WriteAllText(Path, "<html><head><meta charset=""utf-8""><title>" & WebUtility.HtmlEncode(M.Subject) & "</title></head><body><pre>" & WebUtility.HtmlEncode(M.AsText()) & "</pre></body></html>")
                Case rdoSaveAsType.olRTF
                    Dim s As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Calibri;}}\f0 ")
                    For Each c As Char In M.AsText().Replace(vbCrLf, vbLf)
                        If c = vbLf Then
                            s.Append("\par" & vbCrLf)
                        ElseIf c = "\"c OrElse c = "{"c OrElse c = "}"c Then
                            s.Append("\" & c)
                        ElseIf c = vbTab Then
                            s.Append("\tab ")
                        ElseIf AscW(c) > 127 Then
                            s.Append("\u" & CShort(AscW(c) - If(AscW(c) > 32767, 65536, 0)) & "?")
                        Else
                            s.Append(c)
                        End If
                    Next
                    File.WriteAllText(Path, s.Append("}").ToString(), Encoding.ASCII)
                Case Else
                    M.WriteTo(Path)
            End Select
        End Sub
    End Class

End Namespace
