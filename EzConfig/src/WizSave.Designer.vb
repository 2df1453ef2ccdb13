<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WizSave
    Inherits WizardPanel.WizardPanel

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbLocalTime As System.Windows.Forms.RadioButton
    Friend WithEvents rbGMT As System.Windows.Forms.RadioButton
    Friend WithEvents cbSetClock As System.Windows.Forms.CheckBox
    Protected Friend WithEvents SaveProgress As System.Windows.Forms.ProgressBar
    Protected Friend WithEvents SaveStatus As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rb12Hour As System.Windows.Forms.RadioButton
    Friend WithEvents TimePicker1 As WizardPanel.TimePicker
    Friend WithEvents rb24Hour As System.Windows.Forms.RadioButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WizSave))
        Me.SaveProgress = New System.Windows.Forms.ProgressBar()
        Me.SaveStatus = New System.Windows.Forms.RichTextBox()
        Me.rbLocalTime = New System.Windows.Forms.RadioButton()
        Me.rbGMT = New System.Windows.Forms.RadioButton()
        Me.cbSetClock = New System.Windows.Forms.CheckBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rb12Hour = New System.Windows.Forms.RadioButton()
        Me.TimePicker1 = New WizardPanel.TimePicker()
        Me.rb24Hour = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture
        '
        Me.Picture.Image = CType(resources.GetObject("Picture.Image"), System.Drawing.Image)
        '
        'lblTitle
        '
        Me.lblTitle.Text = "Ready to Save Changes"
        '
        'SaveProgress
        '
        Me.SaveProgress.Location = New System.Drawing.Point(264, 264)
        Me.SaveProgress.Name = "SaveProgress"
        Me.SaveProgress.Size = New System.Drawing.Size(248, 23)
        Me.SaveProgress.Step = 5
        Me.SaveProgress.TabIndex = 2
        '
        'SaveStatus
        '
        Me.SaveStatus.Location = New System.Drawing.Point(264, 96)
        Me.SaveStatus.Name = "SaveStatus"
        Me.SaveStatus.Size = New System.Drawing.Size(248, 152)
        Me.SaveStatus.TabIndex = 3
        Me.SaveStatus.Text = ""
        '
        'rbLocalTime
        '
        Me.rbLocalTime.Checked = True
        Me.rbLocalTime.Location = New System.Drawing.Point(440, 48)
        Me.rbLocalTime.Name = "rbLocalTime"
        Me.rbLocalTime.Size = New System.Drawing.Size(104, 24)
        Me.rbLocalTime.TabIndex = 16
        Me.rbLocalTime.TabStop = True
        Me.rbLocalTime.Text = "Local Time"
        '
        'rbGMT
        '
        Me.rbGMT.Location = New System.Drawing.Point(384, 48)
        Me.rbGMT.Name = "rbGMT"
        Me.rbGMT.Size = New System.Drawing.Size(50, 24)
        Me.rbGMT.TabIndex = 17
        Me.rbGMT.Text = "GMT"
        '
        'cbSetClock
        '
        Me.cbSetClock.Checked = True
        Me.cbSetClock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSetClock.Location = New System.Drawing.Point(264, 48)
        Me.cbSetClock.Name = "cbSetClock"
        Me.cbSetClock.Size = New System.Drawing.Size(104, 24)
        Me.cbSetClock.TabIndex = 18
        Me.cbSetClock.Text = "Set EDM Clock"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(16, 16)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(232, 272)
        Me.RichTextBox1.TabIndex = 19
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rb12Hour)
        Me.Panel1.Controls.Add(Me.TimePicker1)
        Me.Panel1.Controls.Add(Me.rb24Hour)
        Me.Panel1.Location = New System.Drawing.Point(280, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 24)
        Me.Panel1.TabIndex = 24
        '
        'rb12Hour
        '
        Me.rb12Hour.Location = New System.Drawing.Point(72, 0)
        Me.rb12Hour.Name = "rb12Hour"
        Me.rb12Hour.Size = New System.Drawing.Size(72, 24)
        Me.rb12Hour.TabIndex = 26
        Me.rb12Hour.Text = "12 Hour"
        '
        'TimePicker1
        '
        Me.TimePicker1.Location = New System.Drawing.Point(144, 0)
        Me.TimePicker1.Name = "TimePicker1"
        Me.TimePicker1.RunClock = False
        Me.TimePicker1.Size = New System.Drawing.Size(96, 24)
        Me.TimePicker1.TabIndex = 24
        Me.TimePicker1.TwelveHourClock = False
        Me.TimePicker1.Value = New Date(2004, 10, 18, 11, 7, 10, 284)
        '
        'rb24Hour
        '
        Me.rb24Hour.Checked = True
        Me.rb24Hour.Location = New System.Drawing.Point(8, 0)
        Me.rb24Hour.Name = "rb24Hour"
        Me.rb24Hour.Size = New System.Drawing.Size(80, 24)
        Me.rb24Hour.TabIndex = 25
        Me.rb24Hour.TabStop = True
        Me.rb24Hour.Text = "24 Hour"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'WizSave
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.rbLocalTime)
        Me.Controls.Add(Me.rbGMT)
        Me.Controls.Add(Me.cbSetClock)
        Me.Controls.Add(Me.SaveStatus)
        Me.Controls.Add(Me.SaveProgress)
        Me.Name = "WizSave"
        Me.Title = "Ready to Save Changes"
        Me.Controls.SetChildIndex(Me.SaveProgress, 0)
        Me.Controls.SetChildIndex(Me.SaveStatus, 0)
        Me.Controls.SetChildIndex(Me.Picture, 0)
        Me.Controls.SetChildIndex(Me.lblTitle, 0)
        Me.Controls.SetChildIndex(Me.cbSetClock, 0)
        Me.Controls.SetChildIndex(Me.rbGMT, 0)
        Me.Controls.SetChildIndex(Me.rbLocalTime, 0)
        Me.Controls.SetChildIndex(Me.RichTextBox1, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
