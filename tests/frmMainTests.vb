<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests of what the program does, through frmMain as My.Application shows it.
''' </summary>
Public Class frmMainTests
    Implements IDisposable

    ''' <summary>
    ''' The window under test; Restart and the first-run test replace it, so Dispose disposes
    ''' whichever window is current.
    ''' </summary>
    Private _frmMain As frmMain

    ''' <summary>
    ''' xUnit builds a new instance for each test, and clearing the settings first makes each one
    ''' start from first-run defaults.
    ''' </summary>
    Public Sub New()
        ClearSettings()
        _frmMain = ShowForm()
    End Sub

    ''' <summary>
    ''' Clearing again afterwards keeps stored options from reaching the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _frmMain.Dispose()
        ClearSettings()
    End Sub

    <Fact>
    Public Sub Start_ListsIntervalsAndDrawsTheDialEverySecond()
        With _frmMain.cboInterval
            ' Eleven intervals, "Nie" at index 0 up to "Alle 6 Stunden" at index 10; a first run
            ' selects "Nie".
            Assert.Equal(11, .Items.Count)
            Assert.Equal("Nie", .Text)
            Assert.Equal("Alle 6 Stunden", .GetItemText(.Items(10)))
        End With
        Pump(600)
        Dim bmpDial As Bitmap = _frmMain.picClock.Image
        ' At least one of the 48 by 48 pixels must have non-zero alpha, so something was drawn;
        ' pixel 50 maps to x 2, y 1.
        Assert.Contains(Enumerable.Range(0, 48 * 48), Function(intPixel) bmpDial.GetPixel(intPixel Mod 48, intPixel \ 48).A > 0)
        Pump(1100)
        ' After more than a second the clock has drawn a new Bitmap, so the image reference
        ' changes.
        Assert.NotSame(bmpDial, _frmMain.picClock.Image)
    End Sub

    <Fact>
    Public Sub SpeakNow_PlaysTheWordsForNowOnEachPress()
        Dim suaJaldetorUa As JaldetorUa = PrivateField(_frmMain, "_suaJaldetorUa")
        ' The button must speak in the first-run phrasing: 12-hour, no quarters, circa on.
        Dim strExpected As String = QueuedWords(suaJaldetorUa, Sub() suaJaldetorUa.SpeakTime(Now, False, False, True))
        Assert.Equal(strExpected, QueuedWords(suaJaldetorUa, AddressOf _frmMain.btnSpeak.PerformClick))
        For intPress As Integer = 1 To 2
            ' Each round must be caught between words while more remain, then finish within ten
            ' seconds with nothing left queued, so a second round behaves like the first.
            Assert.True(SpeakingBetweenWords(suaJaldetorUa, AddressOf PressSpeakOften))
            Assert.True(Threading.SpinWait.SpinUntil(Function() Not suaJaldetorUa.Speaking, 10000))
            Assert.Empty(QueuedWords(suaJaldetorUa, Sub() Return))
        Next
    End Sub

    ''' <summary>
    ''' Clips play in well under a millisecond on the sound stand-in; many presses make the
    ''' playback long enough to be seen.
    ''' </summary>
    Private Sub PressSpeakOften()
        For intPress As Integer = 1 To 100
            _frmMain.btnSpeak.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub AutoAnnounce_RunsForAChosenIntervalAndStopsForNie()
        Dim suaJaldetorUa As JaldetorUa = PrivateField(_frmMain, "_suaJaldetorUa")
        ' Index 1 is the first real interval, which starts tmrAuto.
        _frmMain.cboInterval.SelectedIndex = 1
        Assert.True(_frmMain.tmrAuto.Enabled)
        ' Every second since midnight is a multiple of one second.
        _frmMain.GetType().GetField("_intInterval", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(_frmMain, 1)
        ' With _intInterval at 1 each tick should announce; 600 ms of pumping collects the words
        ' queued meanwhile.
        Assert.NotEmpty(QueuedWords(suaJaldetorUa, Sub() Pump(600)))
        ' Index 0, "Nie", stops the timer.
        _frmMain.cboInterval.SelectedIndex = 0
        Assert.False(_frmMain.tmrAuto.Enabled)
    End Sub

    <Fact>
    Public Sub TwentyFourHours_TurnsQuarterPhrasingOff()
        _frmMain.chkQuarter.Checked = True
        _frmMain.chk24H.Checked = True
        ' Turning 24-hour on both clears and disables the quarter option; turning it off enables
        ' it again.
        Assert.False(_frmMain.chkQuarter.Checked)
        Assert.False(_frmMain.chkQuarter.Enabled)
        _frmMain.chk24H.Checked = False
        Assert.True(_frmMain.chkQuarter.Enabled)
    End Sub

    <Fact>
    Public Sub Options_AreKeptBetweenRuns()
        _frmMain.cboInterval.SelectedIndex = 3
        _frmMain.chkQuarter.Checked = True
        _frmMain.chkCirca.Checked = False
        ' Options are stored by a shutdown-style close, and the new window must read them back.
        Restart()
        Assert.Equal("Alle 5 Minuten", _frmMain.cboInterval.Text)
        Assert.True(_frmMain.tmrAuto.Enabled)
        Assert.True(_frmMain.chkQuarter.Checked)
        Assert.False(_frmMain.chkCirca.Checked)
        _frmMain.chk24H.Checked = True
        _frmMain.WindowState = FormWindowState.Minimized
        ' Pumping lets the window handle the minimize before Restart closes it.
        Pump(300)
        Restart()
        Assert.True(_frmMain.chk24H.Checked)
        Assert.False(_frmMain.chkQuarter.Enabled)
        ' Mono shows a window normal whatever state Load gives it, so the stored state is read.
        Assert.Equal(CInt(FormWindowState.Minimized).ToString, GetSetting(APP_NAME, "Settings", "WindowState"))
    End Sub

    ''' <summary>
    ''' Closes the window as a shutdown does, without the question, and shows a new one.
    ''' </summary>
    Private Sub Restart()
        ' OnFormClosing is protected, so reflection reaches it; the save it triggers is what the
        ' next ShowForm reads.
        CallPrivate(_frmMain, "OnFormClosing", New FormClosingEventArgs(CloseReason.WindowsShutDown, False))
        _frmMain.Dispose()
        _frmMain = ShowForm()
    End Sub

    <Fact>
    Public Sub Options_FallBackToFirstRunDefaultsForUnreadableValues()
        ' The constructor's window is disposed first, then every stored option is overwritten with
        ' a non-numeric value before a new window loads them.
        _frmMain.Dispose()
        For Each strKey As String In {"Interval", "24h", "Quarter", "Circa", "WindowState"}
            SaveSetting(APP_NAME, "Settings", strKey, "kaputt")
        Next
        _frmMain = ShowForm()
        ' Each unreadable value must yield the first-run default: "Nie", 12-hour, no quarters,
        ' circa on.
        Assert.Equal("Nie", _frmMain.cboInterval.Text)
        Assert.False(_frmMain.chk24H.Checked)
        Assert.False(_frmMain.chkQuarter.Checked)
        Assert.True(_frmMain.chkCirca.Checked)
    End Sub

    <Fact>
    Public Sub Tray_HidesTheMinimizedWindowAndTheIconBringsItBack()
        _frmMain.WindowState = FormWindowState.Minimized
        Pump(300)
        Assert.False(_frmMain.Visible)
        Assert.True(_frmMain.nicIcon.Visible)
        ' Hidden in the tray, the dial timer ticks every 15 seconds; restored, it returns to one
        ' second or less.
        Assert.Equal(15000, _frmMain.tmrClock.Interval)
        ' nicIcon_Click is private, so the handler is invoked directly with the icon as sender.
        CallPrivate(_frmMain, "nicIcon_Click", _frmMain.nicIcon, EventArgs.Empty)
        Pump(300)
        Assert.True(_frmMain.Visible)
        Assert.False(_frmMain.nicIcon.Visible)
        Assert.True(_frmMain.tmrClock.Interval <= 1000)
    End Sub
End Class
