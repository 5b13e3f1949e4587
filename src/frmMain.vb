''' <summary>
''' Main window of a talking clock. It draws the current time as analog hands on a clock picture,
''' shows that picture in the window, and shows a scaled copy as the window and tray icon. It also
''' has JaldetorUa speak the time on demand or at a chosen interval. tmrClock redraws the clock,
''' about once per second while the window is visible and at most every 15 seconds while minimized
''' to the tray. tmrAuto runs only while a nonzero interval is selected. The interval and the three
''' speech options are saved to settings on close and read back on load.
''' </summary>
Public Class frmMain

    Private _suaJaldetorUa As New JaldetorUa
    ''' <summary>
    ''' Seconds between automatic announcements, taken from the selected combo entry; 0 means off.
    ''' </summary>
    Private _intInterval As Integer = 0

    ''' <summary>
    ''' Frees the icon handle that Bitmap.GetHicon creates, because the Icon made from that handle
    ''' does not take ownership of it.
    ''' </summary>
    Private Declare Function DestroyIcon Lib "user32" (ByVal hIcon As IntPtr) As Boolean

    Private Sub frmMain_FormClosing(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only a close started by the user asks for confirmation. Other close reasons skip the
        ' question and go straight to saving.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = (MsgBox( _
                "JaldetorUa wirklich beenden?" & vbNewLine & _
                "Wenn sie im Hintergrund noch weiterlaufen soll, einfach nur minimieren.", _
                MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No)
        End If

        If Not e.Cancel Then
            ' Einstellungen sichern
            SaveSetting("JaldetorUa Light", "Settings", "Interval", _intInterval.ToString)
            SaveSetting("JaldetorUa Light", "Settings", "24h", If(chk24H.Checked, "1", "0"))
            SaveSetting("JaldetorUa Light", "Settings", "Quarter", If(chkQuarter.Checked, "1", "0"))
            SaveSetting("JaldetorUa Light", "Settings", "Circa", If(chkCirca.Checked, "1", "0"))
            ' The window state is stored as its integer value, and Load turns it back into the
            ' enum.
            SaveSetting("JaldetorUa Light", "Settings", "WindowState", Int(WindowState).ToString)

            ' Tray-Icon entsorgen
            nicIcon.Visible = False
            nicIcon.Dispose()
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Me.Load

        ' Intervall-Liste aufbauen
        With cboInterval
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .Items.Add(New KeyValuePair(Of Integer, String)(0, "Nie"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60, "Jede Minute"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 3, "Alle 3 Minuten"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 5, "Alle 5 Minuten"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 10, "Alle 10 Minuten"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 15, "Viertelstündlich"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 30, "Halbstündlich"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 60, "Jede Stunde"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 120, "Alle 2 Stunden"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 180, "Alle 3 Stunden"))
            .Items.Add(New KeyValuePair(Of Integer, String)(60 * 360, "Alle 6 Stunden"))
            ' Setting the index here raises SelectedIndexChanged, which resets _intInterval to 0.
            ' That is why the saved interval is read only after this line.
            .SelectedIndex = 0
        End With

        ' Einstellungen abrufen
        _intInterval = ToInt(GetSetting("JaldetorUa Light", "Settings", "Interval", "0"), 0)
        chk24H.Checked = ToInt(GetSetting("JaldetorUa Light", "Settings", "24h", "0"), 0) = 1
        chkQuarter.Checked = ToInt(GetSetting("JaldetorUa Light", "Settings", "Quarter", "0"), 0) = 1
        chkCirca.Checked = ToInt(GetSetting("JaldetorUa Light", "Settings", "Circa", "1"), 1) = 1
        WindowState = ToEnum(Of FormWindowState)(GetSetting("JaldetorUa Light", "Settings", "WindowState", Int(FormWindowState.Normal).ToString), FormWindowState.Normal)

        ' Intervall wählen
        For intIndex As Integer = 0 To cboInterval.Items.Count - 1
            ' Choosing the entry whose key matches the saved seconds raises SelectedIndexChanged
            ' again, which turns tmrAuto on for a nonzero value. A saved value of 0 matches index
            ' 0, which is already selected, so no event is raised.
            If GetInterval(intIndex) = _intInterval Then
                cboInterval.SelectedIndex = intIndex
                Exit For
            End If
        Next intIndex
    End Sub

    Private Sub SpeakTime()
        ' A request made while speech is still running is dropped, not queued.
        If Not _suaJaldetorUa.Speaking Then
            _suaJaldetorUa.SpeakTime(Now(), chk24H.Checked, chkQuarter.Checked, chkCirca.Checked)
        End If
    End Sub

    Private Sub ShowTime(Optional ByVal boolShowSeconds As Boolean = False)
        Dim dtNow As DateTime = Now()

        Dim bmpClock As Bitmap = My.Resources.Uhr_leer_48
        Dim bmpIcon As Bitmap = New Bitmap(32, 32, Imaging.PixelFormat.Format32bppArgb)

        Dim g As Graphics = Graphics.FromImage(bmpClock)
        Dim g2 As Graphics = Graphics.FromImage(bmpIcon)

        ' Hand lengths are measured from the picture's centre. For a picture 48 pixels wide, the
        ' radius is 23.5, the hour hand is 12.925 rounded to 13, and the minute hand is 18.8
        ' rounded to 19.
        Dim fltRadius As Single = bmpClock.Width / 2 - 0.5
        Dim intHourLength As Integer = fltRadius * 0.55
        Dim intMinuteLength As Integer = fltRadius * 0.8

        Dim fltFactor As Single = Math.PI / 180
        ' Angles are in radians, with 0 at twelve o'clock. For 3:30, the hour angle is
        ' (3*60+30)/720 of a full turn, which is 105 degrees, and the minute angle is 1800/3600 of
        ' a turn, which is 180 degrees.
        Dim fltAngleH As Single = CSng(360 * (((dtNow.Hour Mod 12) * 60 + dtNow.Minute) / (12 * 60))) * fltFactor
        Dim fltAngleM As Single = CSng(360 * ((dtNow.Minute * 60 + dtNow.Second) / 3600)) * fltFactor
        Dim fltAngleS As Single = CSng(360 * (dtNow.Second / 60)) * fltFactor

        Dim penH As New Pen(Color.Black, 3)
        Dim penM As New Pen(Color.Black, 2)
        Dim penS As New Pen(Color.DarkRed, 1)

        g2.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' The end point is radius + length·sin and radius − length·cos. Because the y axis points
        ' down, the hands turn clockwise from the top.
        g.DrawLine(penH, fltRadius, fltRadius, _
            CSng(fltRadius + intHourLength * Math.Sin(fltAngleH)), _
            CSng(fltRadius - intHourLength * Math.Cos(fltAngleH)))

        g.DrawLine(penM, fltRadius, fltRadius, _
            CSng(fltRadius + intMinuteLength * Math.Sin(fltAngleM)), _
            CSng(fltRadius - intMinuteLength * Math.Cos(fltAngleM)))

        If boolShowSeconds Then
            ' The second hand reuses the minute-hand length.
            g.DrawLine(penS, fltRadius, fltRadius, _
                CSng(fltRadius + intMinuteLength * Math.Sin(fltAngleS)), _
                CSng(fltRadius - intMinuteLength * Math.Cos(fltAngleS)))
        End If

        ' Scales the whole clock picture down onto the 32x32 icon bitmap, using the bicubic mode
        ' set above.
        g2.DrawImage(bmpClock, New Rectangle(0, 0, bmpIcon.Width, bmpIcon.Height), New Rectangle(0, 0, bmpClock.Width, bmpClock.Height), GraphicsUnit.Pixel)

        g2.Dispose()
        g.Dispose()
        penH.Dispose()
        penM.Dispose()
        penS.Dispose()

        ' Icons zuweisen
        ' The copy owns its handle, so the bitmap's handle is destroyed at once (user32 is
        ' Windows only); the window and the tray keep the copy until the next call disposes it.
        Dim ptrIcon As IntPtr = bmpIcon.GetHicon
        Dim icIcon As Icon = Icon.FromHandle(ptrIcon).Clone
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(ptrIcon)
        ' The previous icon and picture are disposed before the new ones are assigned. The picture
        ' box keeps bmpClock until the next call.
        Me.Icon.Dispose()
        nicIcon.Icon.Dispose()
        picClock.Image.Dispose()
        Me.Icon = icIcon
        nicIcon.Icon = icIcon
        bmpIcon.Dispose()
        picClock.Image = bmpClock
    End Sub

    Private Function GetInterval(ByVal intIndex As Integer) As Integer
        Dim intInterval = 0
        ' An index outside the list, such as −1 when nothing is selected, gives 0, so tmrAuto is
        ' switched off.
        If intIndex >= 0 AndAlso intIndex < cboInterval.Items.Count Then
            If TypeOf cboInterval.Items(intIndex) Is KeyValuePair(Of Integer, String) Then
                intInterval = DirectCast(cboInterval.Items(intIndex), KeyValuePair(Of Integer, String)).Key
            End If
        End If
        Return intInterval
    End Function

    Private Sub btnSpeak_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnSpeak.Click

        SpeakTime()
    End Sub

    Private Sub tmrAuto_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAuto.Tick
        ' Speaks when the whole seconds since midnight are a multiple of the interval. For
        ' example, with 900 seconds, 10:15:00 gives 36900 Mod 900 = 0. tmrAuto is enabled only
        ' when the interval is above 0, so the Mod never divides by zero.
        If Math.Floor(Now.TimeOfDay.TotalSeconds) Mod _intInterval = 0 AndAlso _
            Not _suaJaldetorUa.Speaking Then
            SpeakTime()
            ShowTime()
        End If
    End Sub

    Private Sub cboInterval_SelectedIndexChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cboInterval.SelectedIndexChanged

        _intInterval = GetInterval(cboInterval.SelectedIndex)
        ' A nonzero interval starts automatic announcements, and 0 ("Nie") stops them.
        tmrAuto.Enabled = (_intInterval > 0)
    End Sub

    Private Sub chk24H_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chk24H.CheckedChanged

        ' In 24-hour mode the quarter option is cleared and locked.
        If chk24H.Checked Then chkQuarter.Checked = False
        chkQuarter.Enabled = Not chk24H.Checked
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimizing hides the window and shows the tray icon. Restoring does the reverse.
        nicIcon.Visible = (WindowState = FormWindowState.Minimized)
        Me.Visible = Not (WindowState = FormWindowState.Minimized)
        ' Redraws at once and adjusts the tick rate for the new state without waiting for the next
        ' tick.
        tmrClock_Tick(Nothing, Nothing)
    End Sub

    Private Sub nicIcon_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles nicIcon.Click

        Me.Visible = True
        ' Making the window visible before restoring it lets Resize then hide the tray icon.
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub llbHomepage_LinkClicked(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbHomepage.LinkClicked

        Process.Start(llbHomepage.Text)
    End Sub

    Private Sub tmrClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClock.Tick
        Dim boolMinimized As Boolean = (WindowState = FormWindowState.Minimized)

        ' The second hand is drawn only while the window is visible.
        ShowTime(Not boolMinimized)

        If boolMinimized Then
            ' When minimized, the interval is raised to at least 15 seconds, and a longer interval
            ' is left as it is.
            If tmrClock.Interval < (15 * 1000) Then tmrClock.Interval = 15 * 1000
        Else
            ' Sekundentakt
            tmrClock.Interval = Math.Max(1000 - Now.Millisecond, 100)
        End If
    End Sub

End Class
