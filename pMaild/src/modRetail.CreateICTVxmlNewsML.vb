' Builds an XML document in a temporary file and then writes it, preceded by a fixed text prefix,
' to the requested output path, returning True on success and False after logging any failure.
' Every element name, attribute name and fixed text comes from a ReferenceDictionary.AddQueue
' lookup. The values come from one captured timestamp, the active entry of gTasks (passed through
' CommandInterpreter), the current oMessage subject, the shared iSender and iAddress values, and
' the strICTVfilename and strBody arguments. Those shared values must be set before the call. The
' temporary file is removed in the Finally block whether the build succeeds or not.
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports System.Text
Imports System.Net.Mail
Imports System.Xml
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.CallType

Partial Module modRetail

    ''' <summary>
    ''' The result is True only after the final file has been written. Any exception inside the Try
    ''' is logged and turned into False rather than passed to the caller.
    ''' </summary>
    Private Function CreateICTVxmlNewsML(strOutputfile As String, strFileFormat As String, strUserFilename As String, strICTVfilename As String, strLength As String, strBody As String, strVersion As String) As Boolean
        ' Declared outside the Try so that Finally can see the path and delete it. GetTempFileName
        ' creates an empty, uniquely named file, and if that call throws, the exception reaches
        ' the caller instead of producing False.
        Dim strFile As String = Path.GetTempFileName

        Try

            ' Thirteen lookups are concatenated in a fixed order to form the text that is placed
            ' ahead of the XML in the output file. Reordering these calls changes the file's
            ' opening bytes.
            Dim sAdd As String
            sAdd = ReferenceDictionary.AddQueue(19643)
            sAdd = sAdd + ReferenceDictionary.AddQueue(19730)
            sAdd = sAdd + ReferenceDictionary.AddQueue(19817)
            sAdd = sAdd + ReferenceDictionary.AddQueue(19894)
            sAdd = sAdd + ReferenceDictionary.AddQueue(19971)
            sAdd = sAdd + ReferenceDictionary.AddQueue(20048)
            sAdd = sAdd + ReferenceDictionary.AddQueue(20125)
            sAdd = sAdd + ReferenceDictionary.AddQueue(20222)
            sAdd = sAdd + ReferenceDictionary.AddQueue(20315)
            sAdd = sAdd + ReferenceDictionary.AddQueue(20412)
            sAdd = sAdd + ReferenceDictionary.AddQueue(20479)
            sAdd = sAdd + ReferenceDictionary.AddQueue(20534)
            sAdd = sAdd + ReferenceDictionary.AddQueue(20589)

            ' Now is captured once so that every date and time written below describes the same
            ' instant. Calling Now separately for each element could give values that straddle a
            ' second or a day boundary.
            Dim dtNow As Date = Now

            ' XmlTextWriter writes straight to the temporary path using Encoding.Default. There is
            ' no WriteStartDocument call, so no XML declaration is emitted and the output begins
            ' with the root element. In the final file the prefix therefore comes right before
            ' that element.
            Using objWriter As New XmlTextWriter(strFile, System.Text.Encoding.Default)
                With objWriter
                    ' Children are indented three spaces per nesting level. This only affects
                    ' layout, not content.
                    .Formatting = Formatting.Indented
                    .Indentation = 3
                    .WriteStartElement(ReferenceDictionary.AddQueue(17871))
                    .WriteStartElement(ReferenceDictionary.AddQueue(20602))
                    .WriteStartElement(ReferenceDictionary.AddQueue(20627))

                    ' The stamp is yyyyMMdd, a looked-up separator, HHmm, then a looked-up suffix.
                    ' Month, day, hour and minute are each left-padded to two digits, so month 3
                    ' becomes 03 and minute 7 becomes 07. Hour is the 0–23 value, and the year is
                    ' not padded.
                    .WriteString(dtNow.Year.ToString & dtNow.Month.ToString.PadLeft(2, "0"c) & dtNow.Day.ToString.PadLeft(2, "0"c) & ReferenceDictionary.AddQueue(20650) & dtNow.Hour.ToString.PadLeft(2, "0"c) & dtNow.Minute.ToString.PadLeft(2, "0"c) & ReferenceDictionary.AddQueue(20653))
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(20664))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(20708))

                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(20725))
                    ' This attribute takes the active task's output-file setting after
                    ' CommandInterpreter processes it. An invalid gActiveTask index throws here
                    ' and makes the function return False.
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), CommandInterpreter(gTasks(gActiveTask).GetOutputFile()))
                    .WriteEndElement()

                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(20748))
                    .WriteStartElement(ReferenceDictionary.AddQueue(20765))

                    .WriteStartElement(ReferenceDictionary.AddQueue(20794))
                    .WriteStartElement(ReferenceDictionary.AddQueue(20823))
                    .WriteString(ReferenceDictionary.AddQueue(20844))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(20875))
                    ' Date-only form yyyyMMdd, eight digits for any four-digit year.
                    .WriteString(dtNow.Year.ToString & dtNow.Month.ToString.PadLeft(2, "0"c) & dtNow.Day.ToString.PadLeft(2, "0"c))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(20888))
                    ' A 17-digit stamp yyyyMMddHHmmssfff, with milliseconds padded to three
                    ' digits. For example, 9:05:00 and 42 ms gives the tail 090500042.
                    .WriteString(dtNow.Year.ToString & dtNow.Month.ToString.PadLeft(2, "0"c) & dtNow.Day.ToString.PadLeft(2, "0"c) & dtNow.Hour.ToString.PadLeft(2, "0"c) & dtNow.Minute.ToString.PadLeft(2, "0"c) & dtNow.Second.ToString.PadLeft(2, "0"c) & dtNow.Millisecond.ToString.PadLeft(3, "0"c))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(20909))
                    ' Both attributes and the text are fixed lookups. The string from 10730 is
                    ' also written later as the value of one of the name/value entries.
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20930), ReferenceDictionary.AddQueue(10730))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20963), ReferenceDictionary.AddQueue(10981))
                    .WriteString(ReferenceDictionary.AddQueue(16620))
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(20976))
                    ' An identifier is assembled from a looked-up prefix, the yyyyMMdd date, a
                    ' looked-up separator, the same 17-digit stamp used above, and a looked-up
                    ' suffix. Two documents built within the same millisecond get identical
                    ' identifiers.
                    .WriteString(ReferenceDictionary.AddQueue(21009) & dtNow.Year.ToString & dtNow.Month.ToString.PadLeft(2, "0"c) & dtNow.Day.ToString.PadLeft(2, "0"c) & ReferenceDictionary.AddQueue(14391) & dtNow.Year.ToString & dtNow.Month.ToString.PadLeft(2, "0"c) & dtNow.Day.ToString.PadLeft(2, "0"c) & dtNow.Hour.ToString.PadLeft(2, "0"c) & dtNow.Minute.ToString.PadLeft(2, "0"c) & dtNow.Second.ToString.PadLeft(2, "0"c) & dtNow.Millisecond.ToString.PadLeft(3, "0"c) & ReferenceDictionary.AddQueue(21064))
                    .WriteEndElement()
                    ' Closes the two elements opened before the 20794 group. The element opened
                    ' with 20748 stays open and holds the following sections.
                    .WriteEndElement()

                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21069))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21098))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21123))
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21132))
                    ' This element and the next one both receive the date followed by the same
                    ' looked-up suffix, so they always carry equal text.
                    .WriteString(dtNow.Year.ToString & dtNow.Month.ToString.PadLeft(2, "0"c) & dtNow.Day.ToString.PadLeft(2, "0"c) & ReferenceDictionary.AddQueue(21157))
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21178))
                    .WriteString(dtNow.Year.ToString & dtNow.Month.ToString.PadLeft(2, "0"c) & dtNow.Day.ToString.PadLeft(2, "0"c) & ReferenceDictionary.AddQueue(21157))
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21217))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21230))
                    .WriteEndElement()

                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21243))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21270))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21289))
                    ' The subject is cleaned with a regex whose pattern is the active task's
                    ' subject-replace setting after CommandInterpreter, and matches are replaced
                    ' with the 19544 lookup. An invalid pattern or a Nothing subject throws, which
                    ' ends in the Catch and returns False. The same expression is evaluated
                    ' independently in two later places, so all three must change together to keep
                    ' the texts equal.
                    .WriteString(Regex.Replace(oMessage.Subject, CommandInterpreter(gTasks(gActiveTask).GetSubjectReplace()), ReferenceDictionary.AddQueue(19544)))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21306))
                    ' The publication status is taken from the active task after
                    ' CommandInterpreter processing.
                    .WriteString(CommandInterpreter(gTasks(gActiveTask).GetPubStatus()))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21319))
                    .WriteString("")
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21342))
                    .WriteString(dtNow.Year.ToString & dtNow.Month.ToString.PadLeft(2, "0"c) & dtNow.Day.ToString.PadLeft(2, "0"c))
                    .WriteEndElement()
                    ' Twelve entries follow, each with the same shape. A 21359 wrapper holds a
                    ' 21376 child whose 20687 attribute carries the entry's name, then a 21424
                    ' element carries its value. Only the name lookup and the value differ between
                    ' entries.
                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21401))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString("")
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21449))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    ' The value repeats the cleaned subject, computed exactly as in the earlier
                    ' title element.
                    .WriteString(Regex.Replace(oMessage.Subject, CommandInterpreter(gTasks(gActiveTask).GetSubjectReplace), ReferenceDictionary.AddQueue(19544)))
                    .WriteEndElement()
                    .WriteEndElement()


                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21470))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString(ReferenceDictionary.AddQueue(21495))
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21514))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    ' iSender is not declared in this function and must already hold the current
                    ' message's sender value when this runs.
                    .WriteString(iSender)
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21527))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    ' iAddress is shared state in the same way as iSender and must be filled
                    ' before the call.
                    .WriteString(iAddress)
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21538))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString("")
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21569))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString("")
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21578))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString("")
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21597))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString(ReferenceDictionary.AddQueue(10730))
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21618))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString("")
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21633))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString("")
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21359))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21376))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21656))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(21424))
                    .WriteString("")
                    .WriteEndElement()
                    .WriteEndElement()

                    ' Closes the group that holds the title, status, date and the twelve
                    ' name/value entries.
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21679))
                    .WriteStartElement(ReferenceDictionary.AddQueue(12910))
                    ' The strICTVfilename argument is written unchanged as element text.
                    .WriteString(strICTVfilename)
                    .WriteEndElement()

                    ' The two blocks here are identical except for the outer element name and the
                    ' fixed value on the inner 21741 child's attribute.
                    .WriteStartElement(ReferenceDictionary.AddQueue(21724))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21741))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21752))
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21767))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21741))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21782))
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21791))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21820))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21839))
                    .WriteString(ReferenceDictionary.AddQueue(21870))
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21885))
                    ' Only the four-digit year of the captured instant is written here.
                    .WriteString(dtNow.Year.ToString)
                    .WriteEndElement()
                    .WriteEndElement()
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(21912))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21951))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(21968))
                    .WriteEndElement()
                    .WriteEndElement()

                    ' The content section is built next. It holds the cleaned subject a third
                    ' time, several empty elements and the message body.
                    .WriteStartElement(ReferenceDictionary.AddQueue(21973))
                    .WriteStartElement(ReferenceDictionary.AddQueue(21996))
                    .WriteAttributeString(ReferenceDictionary.AddQueue(20687), ReferenceDictionary.AddQueue(22015))
                    .WriteEndElement()
                    .WriteStartElement(ReferenceDictionary.AddQueue(22024))
                    .WriteStartElement(ReferenceDictionary.AddQueue(22047))
                    .WriteString(Regex.Replace(oMessage.Subject, CommandInterpreter(gTasks(gActiveTask).GetSubjectReplace), ReferenceDictionary.AddQueue(19544)))
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(22054))
                    .WriteString("")
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(22069))
                    .WriteString("")
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(22086))
                    .WriteString("")
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(22105))
                    .WriteString("")
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(22142))
                    ' strBody is written as text, so the writer escapes characters such as < and &
                    ' as entities. Markup inside the body therefore ends up as literal text rather
                    ' than nested elements.
                    .WriteString(strBody)
                    .WriteEndElement()

                    .WriteStartElement(ReferenceDictionary.AddQueue(22153))
                    .WriteString("")
                    .WriteEndElement()

                    .WriteEndElement()

                    ' These three calls close the 21973, 21243 and 20748 elements, in that order.
                    .WriteEndElement()
                    .WriteEndElement()
                    .WriteEndElement()

                    ' The writer is flushed and closed inside the Using block so that the whole
                    ' document is on disk and the handle is released before ReadAllText opens the
                    ' same file.
                    .Flush()
                    .Close()
                End With
            End Using

            ' The final content is the prefix followed by the XML text, read and written with the
            ' same Encoding.Default used when the XML was written. WriteAllText replaces any
            ' existing file at strOutputfile.
            File.WriteAllText(strOutputfile, sAdd + File.ReadAllText(strFile, System.Text.Encoding.Default), System.Text.Encoding.Default)

            Return True

        Catch ex As Exception
            ' Only the exception message is logged, behind a looked-up prefix and with the 9845
            ' lookup as the second argument. The stack trace is not recorded.
            LogMessage(ReferenceDictionary.AddQueue(22174) & ex.Message, ReferenceDictionary.AddQueue(9845))
            Return False
        Finally
            ' Runs after either Return, so the temporary file is removed on success and on
            ' failure. If Delete itself throws, that exception leaves the function in place of the
            ' return value.
            If File.Exists(strFile) Then File.Delete(strFile)
        End Try
    End Function
End Module
