Imports System.Globalization
''' <summary>The rules the daemon's jobs rest on: run-time masks, file-name variables, file-name cleaning.</summary>
<TestFixture>
Public Class RulesTests

    ''' <summary>n characters, the one at index At being C and all others its opposite.</summary>
    Private Shared Function Mask(n As Integer, At As Integer, C As Char) As String
        ' For example, Mask(7, 2, "1"c) gives "0010000" and Mask(7, 2, "0"c) gives "1101111".
        Return New String(If(C = "0"c, "1"c, "0"c), n).Remove(At, 1).Insert(At, C)
    End Function

    <Test>
    Public Sub IsValidRuntimeReadsTodayFromMondayOnAndTheHourFromMidnightOn()
        ' DayOfWeek counts Sunday as 0. Adding 6 mod 7 gives Monday 0 and Sunday 6, the mask's
        ' order.
        Dim day As Integer = (Now.DayOfWeek + 6) Mod 7
        Assert.IsTrue(IsValidRuntime(Mask(7, day, "1"c), Mask(24, Now.Hour, "1"c)))
        Assert.IsFalse(IsValidRuntime(Mask(7, day, "0"c), Mask(24, Now.Hour, "1"c)))
        Assert.IsFalse(IsValidRuntime(Mask(7, day, "1"c), Mask(24, Now.Hour, "0"c)))
    End Sub

    <Test>
    Public Sub CommandInterpreterFillsVariablesEndedByASpace()
        gActiveMailbox = "Main"
        Dim c As Calendar = CultureInfo.InvariantCulture.Calendar
        ' %NOSUCH gives an empty value. %FNC¦ takes the text up to its space and cleans it, so
        ' "a:b.txt" loses the colon. The following ".50%" stays as literal text.
        Dim expected As String = String.Join("_", {"Main", Now.Year, "Q" & (Now.Month + 2) \ 3, "W" & c.GetWeekOfYear(Now, CalendarWeekRule.FirstDay, DayOfWeek.Sunday), c.GetWeekOfYear(Now, CalendarWeekRule.FirstDay, DayOfWeek.Wednesday), "", "ab.txt.50%"})
        Assert.AreEqual(expected, CommandInterpreter("%MAILBOX _%YEAR _Q%QTR _W%WEEK _%WEEK_WED _%NOSUCH _%FNC¦a:b.txt .50%"))
    End Sub

    <Test>
    Public Sub ValidateFilenameDropsPathCharactersAndOuterQuotes()
        ' The colon, the question mark and the outer single quotes are removed.
        Assert.AreEqual("ab.txt", ValidateFilename("'a:b?.txt'"))
        ' Each path character is removed, so only the space between "a" and "b" is left.
        Assert.AreEqual("a b", ValidateFilename("a/\*""<>| b"))
    End Sub
End Class
