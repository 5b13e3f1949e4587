Imports System.Reflection

''' <summary>
''' Shows frmMain as the program does and reaches the private parts that the tests read.
''' </summary>
Friend Module Ui
    Friend Const APP_NAME As String = "JaldetorUa Light"

    Friend Sub ClearSettings()
        Try
            DeleteSetting(APP_NAME)
        Catch
        End Try
    End Sub

    Friend Function ShowForm() As frmMain
        ' Mono's windows share one default icon, which frmMain's first ShowTime disposes before
        ' the designer gives the window its own; each new window gets a fresh one.
        GetType(Form).GetField("default_icon", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Global.BrineRia.My.Resources.Uhr)
        Dim frm As New frmMain
        frm.Show()
        Pump(100)
        Return frm
    End Function

    ''' <summary>
    ''' Runs the window's message loop for the given time, so its timers tick.
    ''' </summary>
    Friend Sub Pump(ByVal intMilliseconds As Integer)
        Dim swWatch As Stopwatch = Stopwatch.StartNew()
        Do While swWatch.ElapsedMilliseconds < intMilliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Friend Function PrivateField(ByVal objOwner As Object, ByVal strName As String) As Object
        Return objOwner.GetType().GetField(strName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objOwner)
    End Function

    Friend Sub CallPrivate(ByVal objOwner As Object, ByVal strName As String, ByVal ParamArray objArgs() As Object)
        objOwner.GetType().GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objOwner, objArgs)
    End Sub

    ''' <summary>
    ''' Queues the words of the call while the play timer is held off, then waits until the timer
    ''' has played some of them: between two words, with the queue's lock held, Speaking is set.
    ''' </summary>
    Friend Function SpeakingBetweenWords(ByVal suaJaldetorUa As JaldetorUa, ByVal actSpeak As Action) As Boolean
        Dim queSpeak As Queue(Of String) = PrivateField(suaJaldetorUa, "_queSpeak")
        Dim intQueued As Integer
        SyncLock queSpeak
            actSpeak()
            intQueued = queSpeak.Count
        End SyncLock
        Dim swWatch As Stopwatch = Stopwatch.StartNew()
        Do While swWatch.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(1)
            SyncLock queSpeak
                If queSpeak.Count < intQueued Then Return queSpeak.Count > 0 AndAlso suaJaldetorUa.Speaking
            End SyncLock
        Loop
        Return False
    End Function

    ''' <summary>
    ''' Takes the words that a call queues while holding the queue's lock, so the play timer
    ''' cannot take them first.
    ''' </summary>
    Friend Function QueuedWords(ByVal suaJaldetorUa As JaldetorUa, ByVal actSpeak As Action) As String
        Dim queSpeak As Queue(Of String) = PrivateField(suaJaldetorUa, "_queSpeak")
        SyncLock queSpeak
            actSpeak()
            QueuedWords = String.Join(" ", queSpeak.ToArray())
            queSpeak.Clear()
        End SyncLock
    End Function
End Module
