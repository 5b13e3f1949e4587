Option Strict On
Option Explicit On

Imports System.Media

Public Class JaldetorUa

    'Timer that will cause the program to check for new words to play
    Private WithEvents _tmrPlay As New System.Timers.Timer With {.Interval = 300, .Enabled = True}

    'Thread save queue for the words that have to be played next
    Private _queSpeak As New Queue(Of String)

    'Boolean thats TRUE, when an existing word is playing
    Private _boolSpeaking As Boolean = False

    'Timestamp of the last played word (be protected from an eventually deadlocking playback)
    Private _datLastSpeech As Date = Date.MinValue

    ''' <summary>
    ''' TRUE, when there are words played currently in the queue
    ''' </summary>
    Public ReadOnly Property Speaking() As Boolean
        Get
            Return _boolSpeaking
        End Get
    End Property

    ''' <summary>
    ''' Speaks the current time
    ''' </summary>
    Public Sub Speak()
        SpeakTime(Now, False, True, False)
    End Sub

    ''' <summary>
    ''' Puts the file name of the current word in a Queue that will be checked every 0,3 second
    ''' </summary>
    ''' <param name="strFileName">File name of the word to be played (e.g. Number, Pitch or Unit)</param>
    Private Sub EnqueueWord(ByVal strFileName As String)
        SyncLock (_queSpeak)
            _queSpeak.Enqueue(strFileName)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Prepares the correct file name for a given Integer value to be played
    ''' </summary>
    ''' <param name="intNumber">Integer value to be played</param>
    Private Sub EnqueueNumber(ByVal intNumber As Integer, Optional ByVal boolRecursive As Boolean = False)
        'If intNumber equals 0, this word has to be said
        If intNumber = 0 Then
            EnqueueWord("0")
        ElseIf intNumber = 1 Then
            'single "One" has to be treated differently 
            EnqueueWord("1" & If(boolRecursive, "", "s"))
        ElseIf intNumber >= 2 AndAlso intNumber <= 19 Then
            'numbers between two and nineteen are represented by a single word file
            EnqueueWord(intNumber.ToString)
        ElseIf intNumber >= 20 Then
            'numbers that are not equally divisible by ten have to be treated like this
            If intNumber Mod 10 > 0 Then
                ' German says the units before the tens, so 47 becomes "7", "und", "40", and
                ' 21 uses the compound 1 clip. Negative values enqueue nothing.
                EnqueueNumber(intNumber Mod 10, True)
                intNumber -= intNumber Mod 10
                EnqueueWord("und")
            End If

            'numbers equally divisible by ten
            EnqueueWord(intNumber.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Speaks a Time value in a defined way
    ''' </summary>
    ''' <param name="datTime">Time value to be spoken</param>
    ''' <param name="bool24H">FALSE - speaking as 12-Hour clock | TRUE - speaking as 24-Hour clock</param>
    ''' <param name="boolQuarter"> Can the words "half past",  "a quarter to / past" etc. be spoken?</param>
    ''' <param name="boolCirca">Will it be spoken close to the exact time or shall it be spoken as exact time?</param>
    Public Sub SpeakTime(ByVal datTime As Date, _
                         ByVal bool24H As Boolean, _
                         ByVal boolQuarter As Boolean, _
                         ByVal boolCirca As Boolean)
        Dim intHour As Integer = 0
        Dim intMinutes As Integer = 0
        Dim intNextHour As Integer = 0

        'Speaking not active at the moment?
        If Not _boolSpeaking Then
            ' Quarter and half phrasing is only used in 12-hour style, so 24-hour style always
            ' counts minutes.
            boolQuarter = boolQuarter And Not bool24H

            intHour = datTime.Hour
            intMinutes = datTime.Minute
            ' The coming hour, which "viertel", "halb" and "vor" phrases name; 23 wraps to 0,
            ' which 12-hour style names 12.
            intNextHour = (intHour + 1) Mod 24

            'Hour "zero" does not exist in 12-hour clock
            If intNextHour = 0 And Not bool24H Then
                intNextHour = 12
            End If

            'If desired, convert time to 12-hour-clock by subtracting 12 from clock hours above 12
            If (Not bool24H) And (intHour > 12) Then
                ' Hours 13 to 23 become 1 to 11; 12 stays 12.
                intHour = intHour Mod 12
            End If
            If (Not bool24H) And (intHour = 0) Then
                intHour = 12
            End If
            If (Not bool24H) And (intNextHour > 12) Then
                intNextHour = intNextHour Mod 12
            End If

            If boolCirca Then
                'Spoken close to the exact time

                Dim intMinutesOver As Integer = intMinutes Mod 5 'minutes past the last multiple of 5
                Dim boolNextHour As Boolean 'used to determine if speaking the next hour (instead of the last)
                Dim boolFinished As Boolean 'used when the sentence is already spoken completely - everything has to be done after, can be done nicer, but workaround

                'Initialize
                boolNextHour = False
                boolFinished = False

                'Determine number of minutes to speak now
                If intMinutesOver >= 3 Then
                    ' Minutes ending in 3 or 4 round up and 1 or 2 round down, e.g. 2:43 gives
                    ' 45, 2:58 gives 60, 2:02 gives 0.
                    intMinutes += 5 - intMinutesOver
                Else
                    intMinutes -= intMinutesOver
                End If

                'Select what to say

                Select Case intMinutes
                    Case 5
                        EnqueueNumber(intMinutes)
                    Case 10
                        EnqueueNumber(intMinutes)
                    Case 15
                        If boolQuarter Then
                            EnqueueWord("viertel")
                            EnqueueNumber(intNextHour)
                            boolFinished = True
                        Else
                            EnqueueWord("viertel")
                        End If
                    Case 20
                        EnqueueNumber(intMinutes)
                    Case 25
                        EnqueueNumber(5)
                        EnqueueWord("vor")
                        EnqueueWord("halb")
                        EnqueueNumber(intNextHour)
                        boolFinished = True
                    Case 30
                        EnqueueWord("halb")
                        EnqueueNumber(intNextHour)
                        boolFinished = True
                    Case 35
                        EnqueueNumber(5)
                        EnqueueWord("nach")
                        EnqueueWord("halb")
                        EnqueueNumber(intNextHour)
                        boolFinished = True
                    Case 40
                        ' From 40 on, the minutes left to the full hour are spoken, e.g. 40
                        ' gives 20, then "vor" and the next hour.
                        EnqueueNumber(60 - intMinutes)
                    Case 45
                        If boolQuarter Then
                            ' For quarter to, the "3v" clip goes before "viertel", followed by
                            ' the coming hour.
                            EnqueueWord("3v")
                            EnqueueWord("viertel")
                            EnqueueNumber(intNextHour)
                            boolFinished = True
                        Else
                            EnqueueWord("viertel")
                        End If
                    Case 50
                        EnqueueNumber(60 - intMinutes)
                    Case 55
                        EnqueueNumber(60 - intMinutes)
                End Select

                ' Rounding up from 58 or 59 reaches the next full hour, e.g. 2:58 gives 3 and
                ' "uhr".
                If intMinutes = 60 Then
                    EnqueueNumber(intNextHour, True)
                    EnqueueWord("uhr")
                    boolFinished = True
                End If

                ' From 25 minutes on, the time is counted toward the coming hour.
                boolNextHour = (intMinutes >= 25)


                If Not boolFinished Then
                    If boolNextHour Then
                        EnqueueWord("vor")
                        EnqueueNumber(intNextHour, intMinutes = 0)
                    Else
                        If intMinutes > 0 Then
                            EnqueueWord("nach")
                        End If
                        ' At a full hour the hour is followed by "uhr", so a 1 uses the form
                        ' without the "s".
                        EnqueueNumber(intHour, intMinutes = 0)
                    End If
                    ' "uhr" ends full hours, and also 24-hour hours above 12, e.g. "10 nach 14
                    ' uhr".
                    If intMinutes = 0 Or intHour > 12 Then
                        EnqueueWord("uhr")
                    End If
                End If
            Else

                ' Only 15, 30 and 45 get quarter phrasing; minute 0 falls through to the exact
                ' time.
                If (boolQuarter And (intMinutes Mod 15) = 0) And (intMinutes > 0) Then
                    Select Case intMinutes
                        Case 15
                            EnqueueWord("viertel")
                        Case 30
                            EnqueueWord("halb")
                        Case 45
                            EnqueueWord("3v")
                            EnqueueWord("viertel")
                    End Select
                    EnqueueNumber(intNextHour)
                Else
                    'Speak the exact time
                    EnqueueNumber(intHour, True)
                    EnqueueWord("uhr")
                    If intMinutes > 0 Then
                        EnqueueNumber(intMinutes)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plays the file of a given word
    ''' </summary>
    Private Sub _tmrPlay_Elapsed(ByVal sender As Object, _
                                 ByVal e As System.Timers.ElapsedEventArgs) _
                                 Handles _tmrPlay.Elapsed
        Dim intCount As Integer = 0
        Dim strFileName As String
        Dim spcSpeak As SoundPlayer

        ' Elapsed runs on a thread-pool thread while SpeakTime enqueues from the caller's
        ' thread, so every queue access takes this lock.
        SyncLock (_queSpeak)
            intCount = _queSpeak.Count
        End SyncLock

        If (intCount > 0) AndAlso (Not _boolSpeaking) Then
            ' The timer is stopped and the flag set while PlaySync blocks, so later ticks do
            ' not start a second playback and SpeakTime ignores new requests.
            _tmrPlay.Stop()
            _boolSpeaking = True
            Do While intCount > 0
                _datLastSpeech = Now
                SyncLock (_queSpeak)
                    strFileName = _queSpeak.Dequeue()
                    ' The count is refreshed on each word, so words queued during playback are
                    ' played in the same loop.
                    intCount = _queSpeak.Count
                End SyncLock
                ' Each resource name is the word prefixed with an underscore, e.g. "viertel"
                ' loads "_viertel".
                spcSpeak = New SoundPlayer(My.Resources.ResourceManager.GetStream("_" & strFileName))
                spcSpeak.PlaySync()
                spcSpeak.Stream.Dispose()
                spcSpeak.Dispose()
            Loop
            _tmrPlay.Start()
            _boolSpeaking = False
        Else
            If intCount > 0 Then
                ' If words are waiting but the flag has stayed set for more than 10 seconds
                ' since the last word started, the flag is cleared so a later tick can play
                ' again.
                If Now.Subtract(_datLastSpeech).TotalSeconds > 10 Then
                    _boolSpeaking = False
                End If
            End If
        End If
    End Sub
End Class
