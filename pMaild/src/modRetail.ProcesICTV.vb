' Turns the current Redemption mail (safeMail) into ICTV XML files for the active task's target
' directory. The mail is saved as text, opened through clsWordDoc to get its plain text and HTML,
' and a list of unsupported attachment names is added to that HTML. Each supported attachment is
' then converted to HTML through clsWordDoc and written out with the mail HTML appended. If no
' attachment file was written, the mail HTML itself is written instead. The task's
' ArchiveDirectory value chooses flat XML, NewsML or both, and temp files are deleted along the
' way and again in Finally.
Option Strict Off
Option Explicit On

Imports System.Text
Imports Microsoft.Office.Interop.Word
Imports Redemption
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Compression
Partial Module modRetail

    Private Function ProcesICTV(ByVal metaData As String) As Boolean
        ' Starts False, so every Exit Try taken before the final success assignment makes the
        ' function return False.
        Dim bResult As Boolean

        ' Typed as Object so that, with Option Strict Off, Open, ExtractText, SaveAsHTML and Close
        ' on clsWordDoc are late-bound calls.
        Dim oWordDoc As Object = Nothing
        Dim tmpMailFile As String = ""
        Dim mailBodyhtml As String = ""
        Dim tmpWordFile As String = ""

        Dim FixmailBodyhtml As Boolean = True
        ' Stays True until at least one attachment has been written to XML; while True, the mail
        ' body alone is written as the output file after the attachment loop.
        Dim SourceICTVFile As Boolean = True
        Dim mailBodyTxt As String = ""
        Dim tmpTxtFile As String = ""


        Try
            ' GenerateTempFile returns an empty string when it cannot give a path; leaving through
            ' Exit Try then makes the function return False.
            tmpMailFile = GenerateTempFile()
            If tmpMailFile = "" Then
                Exit Try
            End If

            ' The mail is saved as plain text so that clsWordDoc can open it from disk like any
            ' other document.
            Call safeMail.SaveAs(tmpMailFile, Redemption.rdoSaveAsType.olTXT)

            oWordDoc = New clsWordDoc
            ' A failure to open the document or to save it as HTML ends processing with False; the
            ' Finally block still deletes whatever temp files were created.
            If oWordDoc.Open(tmpMailFile) Then
                'extract mailbody text
                mailBodyTxt = oWordDoc.ExtractText

                'Extract HTML body
                tmpWordFile = GenerateTempFile()
                If tmpWordFile = "" Then
                    Exit Try
                End If
                If oWordDoc.SaveAsHTML(tmpWordFile) Then
                    ' The HTML is read with the system default ANSI encoding, so the text depends
                    ' on the machine's code page.
                    Using sReader As New IO.StreamReader(tmpWordFile, System.Text.Encoding.Default)
                        mailBodyhtml = sReader.ReadToEnd
                    End Using
                Else
                    bResult = False
                    Exit Try
                End If
            Else
                bResult = False
                Exit Try
            End If
            'Verify Attachement
            If Not oWordDoc Is Nothing Then
                Call oWordDoc.Close()
                oWordDoc = Nothing
            End If

            ' Adds a list of attachments whose extension ICTVCheckFileFormat rejects. The header
            ' item is inserted only before the first rejected name, because bDisplayFormat is set
            ' once. The ul element is opened and closed whenever there is any attachment.
            If safeMail.Attachments.Count > 0 Then
                Dim iCount As Integer
                Dim bDisplayFormat As Boolean = False
                mailBodyhtml = mailBodyhtml & "<br/><p>Liste des fichiers inclus dans le courriel octroyé:</p><ul>"
                For iCount = 1 To safeMail.Attachments.Count
                    If ICTVCheckFileFormat(IO.Path.GetExtension(safeMail.Attachments(iCount).FileName)) = False Then
                        If bDisplayFormat = False Then
                            mailBodyhtml = mailBodyhtml & "<li>format(s) du(des) fichier(s) non pris en charge:</li>"
                            bDisplayFormat = True
                        End If
                        ' File names are HTML-encoded so characters such as < or & in a name
                        ' cannot break the markup.
                        mailBodyhtml &= "<li>" & System.Net.WebUtility.HtmlEncode(safeMail.Attachments(iCount).FileName) & "</li>"
                    End If
                Next iCount
                mailBodyhtml &= "</ul>"
            End If

            ' clean up
            If tmpMailFile <> "" Then
                If System.IO.File.Exists(tmpMailFile) Then
                    System.IO.File.Delete(tmpMailFile)
                End If
            End If
            If tmpWordFile <> "" Then
                If System.IO.File.Exists(tmpWordFile) = True Then
                    System.IO.File.Delete(tmpWordFile)
                End If
            End If


            ' This second pass over the 1-based Attachments collection handles only the extensions
            ' the first pass accepted.
            If safeMail.Attachments.Count > 0 Then
                Dim iCount As Integer
                For iCount = 1 To safeMail.Attachments.Count
                    If ICTVCheckFileFormat(IO.Path.GetExtension(safeMail.Attachments(iCount).FileName)) = True Then
                        If gInfo.VerboseLogging = True Then
                            LogMessage("Inspection du fichier joint: " & safeMail.Attachments(iCount).FileName & " en cours.", "Info")
                        End If
                        'Save Attachement File
                        tmpTxtFile = GenerateTempFile()

                        If tmpTxtFile = "" Then
                            Exit Try
                        End If
                        ' Each attachment gets its own temp file, and that file is deleted at the
                        ' end of the iteration; Finally covers only the one from the last
                        ' iteration.
                        Call safeMail.Attachments(iCount).SaveAsFile(tmpTxtFile)
                        oWordDoc = New clsWordDoc
                        If oWordDoc.Open(tmpTxtFile) Then
                            'Extract HTML body
                            tmpWordFile = GenerateTempFile()
                            If tmpWordFile = "" Then
                                Exit Try
                            End If
                            If oWordDoc.SaveAsHTML(tmpWordFile) Then
                                Dim strLine() As String

                                Dim vFileDate As String
                                ' Builds a name from the current time. The day is padded to two
                                ' digits but the month is not, so day 5 of month 3 gives "053" and
                                ' day 5 of month 11 gives "0511". A time of 9:07:03.045 gives
                                ' ".090703045", and the name ends in ".XML". DateTime.Now is read
                                ' separately for each part.
                                strLine = New String(9) {}
                                strLine(0) = "FI."
                                strLine(1) = System.DateTime.Now.Day.ToString().PadLeft(2, "0")
                                strLine(2) = System.DateTime.Now.Month.ToString()
                                strLine(3) = System.DateTime.Now.Year.ToString()
                                strLine(4) = "."
                                strLine(5) = System.DateTime.Now.Hour.ToString().PadLeft(2, "0")
                                strLine(6) = System.DateTime.Now.Minute.ToString().PadLeft(2, "0")
                                strLine(7) = System.DateTime.Now.Second.ToString().PadLeft(2, "0")
                                strLine(8) = System.DateTime.Now.Millisecond.ToString().PadLeft(3, "0")
                                strLine(9) = ".XML"

                                vFileDate = String.Concat(strLine)

                                Dim xmlMailPayload As String = ""

                                Using sReader As New IO.StreamReader(tmpWordFile, System.Text.Encoding.Default)
                                    xmlMailPayload = sReader.ReadToEnd
                                End Using

                                ' The payload is the attachment's HTML followed by a bodyhtml
                                ' element whose CDATA section holds the mail HTML, including the
                                ' list of unsupported files.
                                xmlMailPayload = String.Concat(xmlMailPayload, "<bodyhtml><![CDATA[", mailBodyhtml)
                                'Send to Processing
                                If gTasks(gActiveTask).ArchiveDirectory = "«DEL»" Or gTasks(gActiveTask).ArchiveDirectory = "«KILL»" Then
                                    ' vFileDate already starts with "FI.", so the name given here
                                    ' reads "FI.FI." followed by the timestamp. The length passed
                                    ' is the payload's character count as a string.
                                    If CreateICTVxml(CommandInterpreter(gTasks(gActiveTask).TargetDirectory) & "\" & vFileDate, IO.Path.GetExtension(safeMail.Attachments(iCount).FileName).ToUpper(), safeMail.Attachments(iCount).FileName, "FI." & vFileDate, xmlMailPayload.Length.ToString(), xmlMailPayload, mailBodyTxt) Then
                                        If gInfo.VerboseLogging = True Then
                                            LogMessage("Fichier " & CommandInterpreter(gTasks(gActiveTask).TargetDirectory) & "\" & vFileDate & " écrit vers le client pour le fichier joint " & safeMail.Attachments(iCount).FileName & ".", "Info")
                                        End If
                                        SourceICTVFile = False
                                    Else
                                        bResult = False
                                        Exit Try
                                    End If
                                End If

                                If gTasks(gActiveTask).ArchiveDirectory = "«NEWSML»" Or gTasks(gActiveTask).ArchiveDirectory = "«KILL»" Then
                                    ' The NewsML copy goes into the NewsML subfolder of the target
                                    ' directory, and its name carries the "NML." prefix before
                                    ' vFileDate.
                                    If CreateICTVxmlNewsML(CommandInterpreter(gTasks(gActiveTask).TargetDirectory) & "\NewsML\" & vFileDate, IO.Path.GetExtension(safeMail.Attachments(iCount).FileName).ToUpper(), safeMail.Attachments(iCount).FileName, "NML." & vFileDate, xmlMailPayload.Length.ToString(), xmlMailPayload, mailBodyTxt) Then
                                        If gInfo.VerboseLogging = True Then
                                            LogMessage("Fichier NewsML " & CommandInterpreter(gTasks(gActiveTask).TargetDirectory) & "\NewsML\" & vFileDate & " écrit vers le client pour le fichier joint " & safeMail.Attachments(iCount).FileName & ".", "Info")
                                        End If
                                        SourceICTVFile = False
                                    Else
                                        bResult = False
                                        Exit Try
                                    End If
                                End If
                                ' The HTML temp file is deleted per attachment because tmpWordFile
                                ' is reassigned on the next iteration.
                                If System.IO.File.Exists(tmpWordFile) = True Then
                                    System.IO.File.Delete(tmpWordFile)
                                End If
                            Else
                                bResult = False
                                Exit Try
                            End If
                        Else
                            bResult = False
                            Exit Try
                        End If
                        If Not oWordDoc Is Nothing Then
                            Call oWordDoc.Close()
                            oWordDoc = Nothing
                        End If
                        If System.IO.File.Exists(tmpTxtFile) Then
                            System.IO.File.Delete(tmpTxtFile)
                        End If
                    Else
                        ' Unsupported attachments are logged whether or not verbose logging is on;
                        ' they were already listed in the mail HTML.
                        LogMessage("Format non pris en charge pour le fichier joint: " & safeMail.Attachments(iCount).FileName & ".", "Info")
                    End If
                Next iCount
            End If

            ' Runs when no attachment produced an output file, whether because none was supported
            ' or because the mode wrote nothing. The mail HTML is then sent with extension
            ' ".HTML", file name "Courriel" and its own length.
            If SourceICTVFile Then
                Dim strLine() As String

                Dim vFileDate As String
                strLine = New String(9) {}
                strLine(0) = "FI."
                strLine(1) = System.DateTime.Now.Day.ToString().PadLeft(2, "0")
                strLine(2) = System.DateTime.Now.Month.ToString()
                strLine(3) = System.DateTime.Now.Year.ToString()
                strLine(4) = "."
                strLine(5) = System.DateTime.Now.Hour.ToString().PadLeft(2, "0")
                strLine(6) = System.DateTime.Now.Minute.ToString().PadLeft(2, "0")
                strLine(7) = System.DateTime.Now.Second.ToString().PadLeft(2, "0")
                strLine(8) = System.DateTime.Now.Millisecond.ToString().PadLeft(3, "0")
                strLine(9) = ".XML"

                vFileDate = String.Concat(strLine)

                If gTasks(gActiveTask).ArchiveDirectory = "«DEL»" Or gTasks(gActiveTask).ArchiveDirectory = "«KILL»" Then

                    If CreateICTVxml(CommandInterpreter(gTasks(gActiveTask).TargetDirectory) & "\" & vFileDate, ".HTML", "Courriel", "FI." & vFileDate, mailBodyhtml.Length.ToString(), mailBodyhtml, mailBodyTxt) Then
                        If gInfo.VerboseLogging = True Then
                            LogMessage("Fichier " & CommandInterpreter(gTasks(gActiveTask).TargetDirectory) & "\" & vFileDate & " écrit vers le client.", "Info")
                        End If
                    Else
                        bResult = False
                        Exit Try
                    End If
                End If

                If gTasks(gActiveTask).ArchiveDirectory = "«NEWSML»" Or gTasks(gActiveTask).ArchiveDirectory = "«KILL»" Then
                    If CreateICTVxmlNewsML(CommandInterpreter(gTasks(gActiveTask).TargetDirectory) & "\NewsML\" & vFileDate, ".HTML", "Courriel", "NML." & vFileDate, mailBodyhtml.Length.ToString(), mailBodyhtml, mailBodyTxt) Then
                        If gInfo.VerboseLogging = True Then
                            LogMessage("Fichier NewsML " & CommandInterpreter(gTasks(gActiveTask).TargetDirectory) & "\NewsML\" & vFileDate & " écrit vers le client.", "Info")
                        End If
                    Else
                        bResult = False
                        Exit Try
                    End If
                End If
            End If


            ' Success is reported only after every requested file was written without an early
            ' exit.
            bResult = True
            Exit Try

        Catch ex As Exception
            'catch any other errors
            LogMessage("Erreur lors du traitement du courriel source pour " & ex.Message, "Erreur")
            ' Any exception, including one from a file write or a COM call, is logged with its
            ' message, and the function returns False.
            bResult = False
        Finally
            'Cleanup
            Try
                If Not oWordDoc Is Nothing Then
                    Call oWordDoc.Close()
                    oWordDoc = Nothing
                End If
            Catch ex2 As Exception
            End Try
            If tmpWordFile <> "" Then
                If (System.IO.File.Exists(tmpWordFile)) Then
                    System.IO.File.Delete(tmpWordFile)
                End If
            End If
            If tmpMailFile <> "" Then
                If (System.IO.File.Exists(tmpMailFile)) Then
                    System.IO.File.Delete(tmpMailFile)
                End If
            End If
            If (System.IO.File.Exists(tmpTxtFile)) Then
                System.IO.File.Delete(tmpTxtFile)
            End If
        End Try
        ' Assigning to the function name sets the return value after the Finally block has run.
        ProcesICTV = bResult
    End Function

End Module
