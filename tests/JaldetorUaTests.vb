''' <summary>
''' JaldetorUa's public calls and the word sequences that SpeakTime builds.
''' </summary>
Public Class JaldetorUaTests

    ''' <summary>
    ''' Each row gives the time, then the 24-hour, quarter and circa flags, then the words SpeakTime
    ''' queues joined by spaces; with circa on, 14:58 rounds to "3 uhr", while with circa off 14:21
    ''' is spoken exactly.
    ''' </summary>
    <Theory>
    <InlineData("14:14", False, True, True, "viertel 3")>
    <InlineData("14:31", False, True, True, "halb 3")>
    <InlineData("14:25", False, True, True, "5 vor halb 3")>
    <InlineData("14:35", False, True, True, "5 nach halb 3")>
    <InlineData("14:40", False, True, True, "20 vor 3")>
    <InlineData("14:45", False, True, True, "3v viertel 3")>
    <InlineData("14:45", False, False, True, "viertel vor 3")>
    <InlineData("13:00", False, False, True, "1 uhr")>
    <InlineData("13:05", False, False, True, "5 nach 1s")>
    <InlineData("14:58", False, False, True, "3 uhr")>
    <InlineData("14:10", True, True, True, "10 nach 14 uhr")>
    <InlineData("23:45", True, False, True, "viertel vor 0 uhr")>
    <InlineData("14:21", False, False, False, "2 uhr 1 und 20")>
    <InlineData("14:45", False, True, False, "3v viertel 3")>
    <InlineData("14:45", True, True, False, "14 uhr 5 und 40")>
    Public Sub SpeakTime_QueuesTheWordsForEachPhrasing(ByVal strTime As String, ByVal bool24H As Boolean, ByVal boolQuarter As Boolean, ByVal boolCirca As Boolean, ByVal strExpected As String)
        Dim suaJaldetorUa As New JaldetorUa
        Dim datTime As Date = Date.Parse("2026-12-15 " & strTime)
        Assert.Equal(strExpected, QueuedWords(suaJaldetorUa, Sub() suaJaldetorUa.SpeakTime(datTime, bool24H, boolQuarter, boolCirca)))
    End Sub

    <Fact>
    Public Sub Speak_QueuesNowInTwelveHourStyleWithQuarters()
        Dim suaJaldetorUa As New JaldetorUa
        Dim strWords As String = QueuedWords(suaJaldetorUa, AddressOf suaJaldetorUa.Speak)
        ' Speak must queue what SpeakTime queues for Now in 12-hour style, with quarters on and
        ' circa off; both calls must fall in the same minute for the words to match.
        Assert.Equal(QueuedWords(suaJaldetorUa, Sub() suaJaldetorUa.SpeakTime(Now, False, True, False)), strWords)
    End Sub

    <Fact>
    Public Sub SpeakTime_HasAClipForEveryWordOfTheDay()
        Dim suaJaldetorUa As New JaldetorUa
        ' Walks all 1440 minutes of one day.
        For intMinute As Integer = 0 To 24 * 60 - 1
            ' Values 0 to 7 cover every mix of the three flags: bit 1 is 24-hour, bit 2 quarter,
            ' bit 4 circa, so 5 means 24-hour and circa with quarters off.
            For intOptions As Integer = 0 To 7
                Dim datTime As Date = Date.Today.AddMinutes(intMinute)
                ' Declared inside the loop so the lambda captures this pass's values.
                Dim intFlags As Integer = intOptions
                Dim strWords As String = QueuedWords(suaJaldetorUa, Sub() suaJaldetorUa.SpeakTime(datTime, (intFlags And 1) > 0, (intFlags And 2) > 0, (intFlags And 4) > 0))
                For Each strWord As String In strWords.Split(" "c)
                    ' Each queued word must name a resource stream called by the word prefixed
                    ' with an underscore, so every word SpeakTime can produce has a clip.
                    Assert.NotNull(Global.BrineRia.My.Resources.ResourceManager.GetStream("_" & strWord))
                Next
            Next
        Next
    End Sub
End Class
