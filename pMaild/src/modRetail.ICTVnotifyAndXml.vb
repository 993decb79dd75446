' Supports a mail task that sends ICTV notices and writes an XML upload descriptor. It builds
' collision-free temp file paths, checks attachment extensions against the active task's allowed
' formats, sends error or success notices, and writes the descriptor. Every member reads shared
' module state: gTasks(gActiveTask) for the task settings, iAddress and iSender for the addresses,
' and safeMail and oMessage for the current mail. The success notice calls InvalidAttachments,
' which calls ICTVCheckFileFormat, so the notice can list the attachments that failed the format
' check. Both notify routines turn verbose logging off while they run and restore the saved value
' in Finally.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Text
Imports System.Reflection
Imports System.Xml
Imports System.Text.RegularExpressions
Imports System.Security.Permissions
Imports System.Windows.Forms
Partial Module modRetail

    ''' <summary>
    ''' Joins gInfo.TempDir, "pm" and a random name by plain concatenation, so TempDir must already
    ''' end with a path separator. On any exception it returns "", so callers must treat an empty
    ''' result as failure.
    ''' </summary>
    Private Function GenerateTempFile() As String
        Try
            Dim tempString As String = gInfo.TempDir & "pm" & Path.GetRandomFileName()

            ' Loop to prevent the - incredibly remote - possibility of of duplicates
            While (File.Exists(tempString))
                ' Draws a new random name until no file exists at that path, so the returned path
                ' is unused when checked.
                tempString = gInfo.TempDir & "pm" & Path.GetRandomFileName()
            End While

            Return tempString

        Catch Exp As Exception
            LogMessage("Exception generating temp filename: " & Exp.Message, LogType.DebugLog)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the names of attachments whose extension fails ICTVCheckFileFormat, each followed by
    ''' a space, such as "a.exe b.zip ". An empty string means no attachment was rejected.
    ''' Exceptions are swallowed, and whatever was collected so far is returned.
    ''' </summary>
    Private Function InvalidAttachments() As String
        Dim invalidFiles As String = ""
        Dim i As Integer

        Try
            If safeMail.Attachments.count > 0 Then
                ' The Attachments collection is indexed from 1 through count here.
                For i = 1 To safeMail.Attachments.count
                    If (Not ICTVCheckFileFormat(Path.GetExtension(safeMail.Attachments(i).filename))) Then
                        invalidFiles &= safeMail.Attachments(i).filename & " "
                    End If
                Next
            End If

        Catch ex As Exception

        End Try

        Return invalidFiles
    End Function

    ''' <summary>
    ''' Wraps the task's FileFormat list in pipes so each entry matches only as a whole and case is
    ''' ignored. For example, ".PDF|.DOC" becomes "|.PDF|.DOC|", so ".pdf" gives "|.PDF|" and is
    ''' found, while ".PD" is not. Path.GetExtension keeps the dot, so list entries need it too. A
    ''' file with no extension gives "||", which is found when FileFormat is empty.
    ''' </summary>
    Private Function ICTVCheckFileFormat(ByVal strExtenstion As String) As Boolean

        Try
            Return (("|" & gTasks(gActiveTask).FileFormat & "|").ToString.ToUpper.Contains("|" & strExtenstion.ToUpper & "|"))
        Catch ex As Exception
            LogMessage("Exception Read Task File Formats:" & ex.Message, LogType.DebugLog)
            Return (False)
        End Try

    End Function

    ''' <summary>
    ''' Sends the task's response subject and body through CommandInterpreter. When ResponseType is
    ''' "Email", it uses direct SMTP with the configured To and From and iAddress. Otherwise it uses
    ''' SendMessage to iAddress. If a send fails, Exit Sub still runs the Finally, so logging is
    ''' restored.
    ''' </summary>
    Private Sub ICTVnotifyError(ByVal messageInfo As String)
        Dim tempLogging = gInfo.VerboseLogging

        Try
            gInfo.VerboseLogging = False

            Select Case gTasks(gActiveTask).ResponseType

                Case "Email"
                    If (gInfo.VerboseLogging = True) Then LogMessage("Write to File : " & iAddress & " -> OK", LogType.DebugLog)

                    If (SendMessageSMTP(CommandInterpreter(gTasks(gActiveTask).SMTPResponseTo), CommandInterpreter(gTasks(gActiveTask).SMTPResponseFrom), iAddress, CommandInterpreter(gTasks(gActiveTask).SMTPResponseSubject), CommandInterpreter(gTasks(gActiveTask).SMTPResponseBody), New Collection)) Then
                        LogMessage("Send eMail : " & iAddress & " -> OK", LogType.DebugLog)
                    Else
                        Exit Sub
                    End If

                Case Else
                    If (SendMessage(iAddress, CommandInterpreter(gTasks(gActiveTask).SMTPResponseSubject), CommandInterpreter(gTasks(gActiveTask).SMTPResponseBody), New Collection, True)) Then
                        LogMessage("Send eMail : " & iAddress & " -> OK", LogType.DebugLog)
                    Else
                        Exit Sub
                    End If

            End Select
        Catch ex As Exception
            LogMessage("Exception ICTVnotifyError:" & ex.Message, LogType.DebugLog)
        Finally
            gInfo.VerboseLogging = tempLogging
        End Try

    End Sub

    ''' <summary>
    ''' Works like ICTVnotifyError but uses the success subject and body. When any attachment failed
    ''' the format check, it appends "Not Converted : " and their names to the body.
    ''' </summary>
    Private Sub ICTVnotifySucces(ByVal messageInfo As String)
        Dim tempSMTPResponseBody As String
        Dim tempLogging = gInfo.VerboseLogging

        Try
            gInfo.VerboseLogging = False

            tempSMTPResponseBody = InvalidAttachments()
            If (tempSMTPResponseBody <> "") Then tempSMTPResponseBody = "Not Converted : " & tempSMTPResponseBody

            Select Case gTasks(gActiveTask).ResponseType

                Case "Email"
                    If (gInfo.VerboseLogging = True) Then LogMessage("Write to File : " & iAddress & " -> OK", LogType.DebugLog)

                    If (SendMessageSMTP(CommandInterpreter(gTasks(gActiveTask).SMTPResponseTo), CommandInterpreter(gTasks(gActiveTask).SMTPResponseFrom), iAddress, CommandInterpreter(gTasks(gActiveTask).SMTPSuccesSubject), CommandInterpreter(gTasks(gActiveTask).SMTPSuccesBody) & tempSMTPResponseBody, New Collection)) Then
                        LogMessage("Send eMail : " & iAddress & " -> OK", LogType.DebugLog)
                    Else
                        Exit Sub
                    End If

                Case Else
                    If (SendMessage(iAddress, CommandInterpreter(gTasks(gActiveTask).SMTPSuccesSubject), CommandInterpreter(gTasks(gActiveTask).SMTPSuccesBody) & tempSMTPResponseBody, New Collection, True)) Then
                        LogMessage("Send eMail : " & iAddress & " -> OK", LogType.DebugLog)
                    Else
                        Exit Sub
                    End If
            End Select
        Catch ex As Exception
            LogMessage("Exception ICTVnotifySucces:" & ex.Message, LogType.DebugLog)
        Finally
            gInfo.VerboseLogging = tempLogging
        End Try

    End Sub


    ''' <summary>
    ''' Writes the descriptor to strOutputfile in Encoding.Default, with a root CD3UpLoad holding a
    ''' Header and a Body. Returns True once the writer is closed. On any exception it logs and
    ''' returns False, and the file may be left partly written.
    ''' </summary>
    Private Function CreateICTVxml(ByVal strOutputfile As String, ByVal strFileFormat As String, ByVal strUserFilename As String, ByVal strICTVfilename As String, ByVal strLength As String, ByVal strBody As String, ByVal strVersion As String) As Boolean
        Dim xml As XmlTextWriter
        Dim creationTime As DateTime = DateTime.Now

        Try
            xml = New XmlTextWriter(strOutputfile, Encoding.Default)

            Using xml
                With xml
                    .Formatting = Formatting.Indented
                    .Indentation = 3

                    .WriteStartElement("CD3UpLoad")

                    .WriteStartElement("Header")

                    .WriteStartElement("aResellerId")
                    ' Each configurable header value passes through CommandInterpreter before it
                    ' is written.
                    .WriteString(CommandInterpreter(gTasks(gActiveTask).CreateICTVResselerIDass))
                    .WriteEndElement()

                    .WriteStartElement("Naam_Applicatie")
                    .WriteString("pMaild V" & Application.ProductVersion)
                    .WriteEndElement()

                    .WriteStartElement("Bestandsindicatie")
                    ' Drops the first character of strFileFormat, so ".pdf" becomes "pdf". An
                    ' empty strFileFormat throws here, and the method returns False.
                    .WriteString(strFileFormat.Substring(1, strFileFormat.Length - 1))
                    .WriteEndElement()

                    .WriteStartElement("Software_versie")
                    .WriteString(strVersion)
                    .WriteEndElement()

                    .WriteStartElement("Ontvanger")
                    .WriteString(iAddress)
                    .WriteEndElement()

                    .WriteStartElement("Afzender")
                    .WriteString(iSender)
                    .WriteEndElement()

                    .WriteStartElement("Onderwerp")
                    .WriteString("ICTV")
                    .WriteEndElement()

                    .WriteStartElement("Document_code")
                    .WriteString(CommandInterpreter(gTasks(gActiveTask).CreateICTVDocumentCode))
                    .WriteEndElement()

                    .WriteStartElement("Document_filename_VZM")
                    .WriteString(strUserFilename)
                    .WriteEndElement()

                    .WriteStartElement("Document_filename_ICT")
                    .WriteString(strICTVfilename)
                    .WriteEndElement()

                    .WriteStartElement("Document_datumcreatie")
                    ' Writes a zero-padded day and month, so day 5 and month 3 give "05-03-"
                    ' followed by the year.
                    .WriteString(creationTime.Day.ToString.PadLeft(2, "0"c) & "-" & creationTime.Month.ToString.PadLeft(2, "0"c) & "-" & creationTime.Year.ToString())
                    .WriteEndElement()

                    .WriteStartElement("Document_tijdcreatie")
                    ' Uses the 24-hour clock with padding, so 9:07 becomes "09:07".
                    .WriteString(creationTime.Hour.ToString.PadLeft(2, "0"c) & ":" & creationTime.Minute.ToString.PadLeft(2, "0"c))
                    .WriteEndElement()


                    .WriteStartElement("Orignaam_Bijlage")
                    ' Removes every match of the task's CreateICTVSpaceretain pattern from the
                    ' mail subject. An invalid pattern throws, and the method returns False.
                    .WriteString(Regex.Replace(oMessage.Subject, CommandInterpreter(gTasks(gActiveTask).CreateICTVSpaceretain), ""))
                    .WriteEndElement()

                    .WriteStartElement("Aantal_pagina")
                    .WriteString("")
                    .WriteEndElement()

                    .WriteStartElement("grootte")
                    .WriteString(strLength)
                    .WriteEndElement()

                    ' Closes Header, so Body is written as its sibling under the root.
                    .WriteEndElement()

                    .WriteStartElement("Body")
                    .WriteString(strBody)
                    .WriteEndElement()

                    ' End Document.
                    .WriteEndElement()
                    ' Flush and Close complete the file before True is returned. The Using block
                    ' then disposes the writer.
                    .Flush()
                    .Close()
                    xml = Nothing
                End With
            End Using
            Return True

        Catch ex As Exception
            LogMessage("Exception creating Xml: " & ex.Message, LogType.DebugLog)
            Return False
        End Try

    End Function

End Module
