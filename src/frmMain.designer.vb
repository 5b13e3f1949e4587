<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnSpeak = New System.Windows.Forms.Button
        Me.chk24H = New System.Windows.Forms.CheckBox
        Me.chkQuarter = New System.Windows.Forms.CheckBox
        Me.chkCirca = New System.Windows.Forms.CheckBox
        Me.cboInterval = New System.Windows.Forms.ComboBox
        Me.lblInterval = New System.Windows.Forms.Label
        Me.tmrAuto = New System.Windows.Forms.Timer(Me.components)
        Me.nicIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.llbHomepage = New System.Windows.Forms.LinkLabel
        Me.tmrClock = New System.Windows.Forms.Timer(Me.components)
        Me.picClock = New System.Windows.Forms.PictureBox
        CType(Me.picClock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSpeak
        '
        Me.btnSpeak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeak.Location = New System.Drawing.Point(234, 169)
        Me.btnSpeak.Name = "btnSpeak"
        Me.btnSpeak.Size = New System.Drawing.Size(140, 28)
        Me.btnSpeak.TabIndex = 0
        Me.btnSpeak.Text = "Jetzt ansagen"
        Me.btnSpeak.UseVisualStyleBackColor = True
        '
        'chk24H
        '
        Me.chk24H.AutoSize = True
        Me.chk24H.Location = New System.Drawing.Point(14, 37)
        Me.chk24H.Name = "chk24H"
        Me.chk24H.Size = New System.Drawing.Size(133, 18)
        Me.chk24H.TabIndex = 1
        Me.chk24H.Text = "24-Stunden-Format"
        Me.chk24H.UseVisualStyleBackColor = True
        '
        'chkQuarter
        '
        Me.chkQuarter.AutoSize = True
        Me.chkQuarter.Location = New System.Drawing.Point(14, 61)
        Me.chkQuarter.Name = "chkQuarter"
        Me.chkQuarter.Size = New System.Drawing.Size(239, 18)
        Me.chkQuarter.TabIndex = 2
        Me.chkQuarter.Text = "Viertel, halb und dreiviertel verwenden"
        Me.chkQuarter.UseVisualStyleBackColor = True
        '
        'chkCirca
        '
        Me.chkCirca.AutoSize = True
        Me.chkCirca.Location = New System.Drawing.Point(14, 86)
        Me.chkCirca.Name = "chkCirca"
        Me.chkCirca.Size = New System.Drawing.Size(322, 18)
        Me.chkCirca.TabIndex = 3
        Me.chkCirca.Text = "Umgangssprachlich ansagen (auf 5 Minuten gerundet)"
        Me.chkCirca.UseVisualStyleBackColor = True
        '
        'cboInterval
        '
        Me.cboInterval.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInterval.FormattingEnabled = True
        Me.cboInterval.Location = New System.Drawing.Point(164, 126)
        Me.cboInterval.Name = "cboInterval"
        Me.cboInterval.Size = New System.Drawing.Size(209, 22)
        Me.cboInterval.TabIndex = 4
        '
        'lblInterval
        '
        Me.lblInterval.AutoSize = True
        Me.lblInterval.Location = New System.Drawing.Point(12, 129)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(128, 14)
        Me.lblInterval.TabIndex = 5
        Me.lblInterval.Text = "Automatisch ansagen:"
        '
        'tmrAuto
        '
        Me.tmrAuto.Interval = 500
        '
        'nicIcon
        '
        Me.nicIcon.Icon = CType(resources.GetObject("nicIcon.Icon"), System.Drawing.Icon)
        Me.nicIcon.Text = "JaldetorUa Light"
        Me.nicIcon.Visible = True
        '
        'llbHomepage
        '
        Me.llbHomepage.ActiveLinkColor = System.Drawing.Color.Blue
        Me.llbHomepage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llbHomepage.AutoSize = True
        Me.llbHomepage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbHomepage.LinkColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.llbHomepage.Location = New System.Drawing.Point(12, 176)
        Me.llbHomepage.Name = "llbHomepage"
        Me.llbHomepage.Size = New System.Drawing.Size(157, 14)
        Me.llbHomepage.TabIndex = 6
        Me.llbHomepage.TabStop = True
        Me.llbHomepage.Text = "http://www.vendor.example"
        '
        'tmrClock
        '
        Me.tmrClock.Enabled = True
        Me.tmrClock.Interval = 500
        '
        'picClock
        '
        Me.picClock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClock.Image = My.Resources.Resources.Uhr_leer_48
        Me.picClock.Location = New System.Drawing.Point(328, 12)
        Me.picClock.Name = "picClock"
        Me.picClock.Size = New System.Drawing.Size(48, 48)
        Me.picClock.TabIndex = 7
        Me.picClock.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(388, 210)
        Me.Controls.Add(Me.picClock)
        Me.Controls.Add(Me.llbHomepage)
        Me.Controls.Add(Me.lblInterval)
        Me.Controls.Add(Me.cboInterval)
        Me.Controls.Add(Me.chkCirca)
        Me.Controls.Add(Me.chkQuarter)
        Me.Controls.Add(Me.chk24H)
        Me.Controls.Add(Me.btnSpeak)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "JaldetorUa Light"
        CType(Me.picClock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSpeak As System.Windows.Forms.Button
    Friend WithEvents chk24H As System.Windows.Forms.CheckBox
    Friend WithEvents chkQuarter As System.Windows.Forms.CheckBox
    Friend WithEvents chkCirca As System.Windows.Forms.CheckBox
    Friend WithEvents cboInterval As System.Windows.Forms.ComboBox
    Friend WithEvents lblInterval As System.Windows.Forms.Label
    Friend WithEvents tmrAuto As System.Windows.Forms.Timer
    Friend WithEvents nicIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents llbHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents picClock As System.Windows.Forms.PictureBox
    Friend WithEvents tmrClock As System.Windows.Forms.Timer
End Class
