Partial Class WizLCDCcfg
    Inherits WizardPanel.WizardPanel

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents cbStats As System.Windows.Forms.CheckBox
    Friend WithEvents cbSmoothing As System.Windows.Forms.CheckBox
    Friend WithEvents cbMiroroDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents cbClock As System.Windows.Forms.CheckBox
    Friend WithEvents cbDbgMsgs As System.Windows.Forms.CheckBox
    Friend WithEvents cbForeAft As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpare6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpare7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpare8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpare9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCenterTank As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpare11 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpare12 As System.Windows.Forms.CheckBox
    Friend WithEvents cbMiroroEGTinF As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpare14 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSpare15 As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cbStats = New System.Windows.Forms.CheckBox
        Me.cbSmoothing = New System.Windows.Forms.CheckBox
        Me.cbMiroroDisplay = New System.Windows.Forms.CheckBox
        Me.cbClock = New System.Windows.Forms.CheckBox
        Me.cbDbgMsgs = New System.Windows.Forms.CheckBox
        Me.cbForeAft = New System.Windows.Forms.CheckBox
        Me.cbSpare6 = New System.Windows.Forms.CheckBox
        Me.cbSpare7 = New System.Windows.Forms.CheckBox
        Me.cbSpare8 = New System.Windows.Forms.CheckBox
        Me.cbSpare9 = New System.Windows.Forms.CheckBox
        Me.cbCenterTank = New System.Windows.Forms.CheckBox
        Me.cbSpare11 = New System.Windows.Forms.CheckBox
        Me.cbSpare12 = New System.Windows.Forms.CheckBox
        Me.cbMiroroEGTinF = New System.Windows.Forms.CheckBox
        Me.cbSpare14 = New System.Windows.Forms.CheckBox
        Me.cbSpare15 = New System.Windows.Forms.CheckBox
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Text = "Private EDM930 Options"
        '
        'cbStats
        '
        Me.cbStats.Location = New System.Drawing.Point(272, 40)
        Me.cbStats.Name = "cbStats"
        Me.cbStats.Size = New System.Drawing.Size(184, 16)
        Me.cbStats.TabIndex = 48
        Me.cbStats.Text = "Show EDM Performance Stats"
        '
        'cbSmoothing
        '
        Me.cbSmoothing.Location = New System.Drawing.Point(272, 56)
        Me.cbSmoothing.Name = "cbSmoothing"
        Me.cbSmoothing.Size = New System.Drawing.Size(184, 16)
        Me.cbSmoothing.TabIndex = 49
        Me.cbSmoothing.Text = "Disable Gauge Smoothing"
        '
        'cbMiroroDisplay
        '
        Me.cbMiroroDisplay.Location = New System.Drawing.Point(272, 72)
        Me.cbMiroroDisplay.Name = "cbMiroroDisplay"
        Me.cbMiroroDisplay.Size = New System.Drawing.Size(240, 16)
        Me.cbMiroroDisplay.TabIndex = 50
        Me.cbMiroroDisplay.Text = "MIRORO Configuration (from DIP switch)"
        '
        'cbClock
        '
        Me.cbClock.Enabled = False
        Me.cbClock.Location = New System.Drawing.Point(272, 88)
        Me.cbClock.Name = "cbClock"
        Me.cbClock.Size = New System.Drawing.Size(240, 16)
        Me.cbClock.TabIndex = 51
        Me.cbClock.Text = "12 / 24 hour clock "
        '
        'cbDbgMsgs
        '
        Me.cbDbgMsgs.Location = New System.Drawing.Point(272, 104)
        Me.cbDbgMsgs.Name = "cbDbgMsgs"
        Me.cbDbgMsgs.Size = New System.Drawing.Size(240, 16)
        Me.cbDbgMsgs.TabIndex = 52
        Me.cbDbgMsgs.Text = "900 Debug Msgs"
        '
        'cbForeAft
        '
        Me.cbForeAft.Enabled = False
        Me.cbForeAft.Location = New System.Drawing.Point(272, 120)
        Me.cbForeAft.Name = "cbForeAft"
        Me.cbForeAft.Size = New System.Drawing.Size(240, 16)
        Me.cbForeAft.TabIndex = 53
        Me.cbForeAft.Text = "Fore/Aft Tanks"
        '
        'cbSpare6
        '
        Me.cbSpare6.Enabled = False
        Me.cbSpare6.Location = New System.Drawing.Point(272, 136)
        Me.cbSpare6.Name = "cbSpare6"
        Me.cbSpare6.Size = New System.Drawing.Size(240, 16)
        Me.cbSpare6.TabIndex = 54
        Me.cbSpare6.Text = "AutoCal Bit1"
        '
        'cbSpare7
        '
        Me.cbSpare7.Enabled = False
        Me.cbSpare7.Location = New System.Drawing.Point(272, 152)
        Me.cbSpare7.Name = "cbSpare7"
        Me.cbSpare7.Size = New System.Drawing.Size(240, 16)
        Me.cbSpare7.TabIndex = 55
        Me.cbSpare7.Text = "AutoCal Bit2"
        '
        'cbSpare8
        '
        Me.cbSpare8.Location = New System.Drawing.Point(272, 168)
        Me.cbSpare8.Name = "cbSpare8"
        Me.cbSpare8.Size = New System.Drawing.Size(240, 16)
        Me.cbSpare8.TabIndex = 56
        Me.cbSpare8.Text = "Output LCD Debug Stream"
        '
        'cbSpare9
        '
        Me.cbSpare9.Location = New System.Drawing.Point(272, 184)
        Me.cbSpare9.Name = "cbSpare9"
        Me.cbSpare9.Size = New System.Drawing.Size(240, 16)
        Me.cbSpare9.TabIndex = 57
        Me.cbSpare9.Text = "No Message Dictionary Lookup"
        '
        'cbCenterTank
        '
        Me.cbCenterTank.Enabled = False
        Me.cbCenterTank.Location = New System.Drawing.Point(272, 200)
        Me.cbCenterTank.Name = "cbCenterTank"
        Me.cbCenterTank.Size = New System.Drawing.Size(240, 16)
        Me.cbCenterTank.TabIndex = 58
        Me.cbCenterTank.Text = "Center Tank"
        '
        'cbSpare11
        '
        Me.cbSpare11.Location = New System.Drawing.Point(272, 216)
        Me.cbSpare11.Name = "cbSpare11"
        Me.cbSpare11.Size = New System.Drawing.Size(240, 16)
        Me.cbSpare11.TabIndex = 60
        Me.cbSpare11.Text = "Option bit 11"
        '
        'cbSpare12
        '
        Me.cbSpare12.Location = New System.Drawing.Point(272, 232)
        Me.cbSpare12.Name = "cbSpare12"
        Me.cbSpare12.Size = New System.Drawing.Size(240, 16)
        Me.cbSpare12.TabIndex = 61
        Me.cbSpare12.Text = "Display Twin Pair Engine Labels"
        '
        'cbMiroroEGTinF
        '
        Me.cbMiroroEGTinF.Location = New System.Drawing.Point(272, 248)
        Me.cbMiroroEGTinF.Name = "cbMiroroEGTinF"
        Me.cbMiroroEGTinF.Size = New System.Drawing.Size(240, 16)
        Me.cbMiroroEGTinF.TabIndex = 62
        Me.cbMiroroEGTinF.Text = "MIRORO EGT in F"
        '
        'cbSpare14
        '
        Me.cbSpare14.Location = New System.Drawing.Point(272, 264)
        Me.cbSpare14.Name = "cbSpare14"
        Me.cbSpare14.Size = New System.Drawing.Size(240, 16)
        Me.cbSpare14.TabIndex = 63
        Me.cbSpare14.Text = "Option bit 14"
        '
        'cbSpare15
        '
        Me.cbSpare15.Location = New System.Drawing.Point(272, 280)
        Me.cbSpare15.Name = "cbSpare15"
        Me.cbSpare15.Size = New System.Drawing.Size(240, 16)
        Me.cbSpare15.TabIndex = 64
        Me.cbSpare15.Text = "Option bit 15"
        '
        'WizLCDCcfg
        '
        Me.Controls.Add(Me.cbSpare15)
        Me.Controls.Add(Me.cbSpare14)
        Me.Controls.Add(Me.cbMiroroEGTinF)
        Me.Controls.Add(Me.cbSpare12)
        Me.Controls.Add(Me.cbSpare11)
        Me.Controls.Add(Me.cbCenterTank)
        Me.Controls.Add(Me.cbSpare9)
        Me.Controls.Add(Me.cbSpare8)
        Me.Controls.Add(Me.cbSpare7)
        Me.Controls.Add(Me.cbSpare6)
        Me.Controls.Add(Me.cbForeAft)
        Me.Controls.Add(Me.cbDbgMsgs)
        Me.Controls.Add(Me.cbClock)
        Me.Controls.Add(Me.cbMiroroDisplay)
        Me.Controls.Add(Me.cbStats)
        Me.Controls.Add(Me.cbSmoothing)
        Me.Name = "WizLCDCcfg"
        Me.Title = "Private EDM930 Options"
        Me.Controls.SetChildIndex(Me.Picture, 0)
        Me.Controls.SetChildIndex(Me.lblTitle, 0)
        Me.Controls.SetChildIndex(Me.cbSmoothing, 0)
        Me.Controls.SetChildIndex(Me.cbStats, 0)
        Me.Controls.SetChildIndex(Me.cbMiroroDisplay, 0)
        Me.Controls.SetChildIndex(Me.cbClock, 0)
        Me.Controls.SetChildIndex(Me.cbDbgMsgs, 0)
        Me.Controls.SetChildIndex(Me.cbForeAft, 0)
        Me.Controls.SetChildIndex(Me.cbSpare6, 0)
        Me.Controls.SetChildIndex(Me.cbSpare7, 0)
        Me.Controls.SetChildIndex(Me.cbSpare8, 0)
        Me.Controls.SetChildIndex(Me.cbSpare9, 0)
        Me.Controls.SetChildIndex(Me.cbCenterTank, 0)
        Me.Controls.SetChildIndex(Me.cbSpare11, 0)
        Me.Controls.SetChildIndex(Me.cbSpare12, 0)
        Me.Controls.SetChildIndex(Me.cbMiroroEGTinF, 0)
        Me.Controls.SetChildIndex(Me.cbSpare14, 0)
        Me.Controls.SetChildIndex(Me.cbSpare15, 0)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
