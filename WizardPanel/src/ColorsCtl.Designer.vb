Partial Class ColorsCtl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Band1Color As System.Windows.Forms.ComboBox
    Friend WithEvents tbMin As System.Windows.Forms.TextBox
    Friend WithEvents Band2Color As System.Windows.Forms.ComboBox
    Friend WithEvents Band1Value As System.Windows.Forms.TextBox
    Friend WithEvents Band3Color As System.Windows.Forms.ComboBox
    Friend WithEvents Band2Value As System.Windows.Forms.TextBox
    Friend WithEvents Band4Color As System.Windows.Forms.ComboBox
    Friend WithEvents Band3Value As System.Windows.Forms.TextBox
    Friend WithEvents Band5Color As System.Windows.Forms.ComboBox
    Friend WithEvents Band4Value As System.Windows.Forms.TextBox
    Friend WithEvents tbMax As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Band1Color = New System.Windows.Forms.ComboBox
        Me.tbMin = New System.Windows.Forms.TextBox
        Me.Band2Color = New System.Windows.Forms.ComboBox
        Me.Band1Value = New System.Windows.Forms.TextBox
        Me.Band3Color = New System.Windows.Forms.ComboBox
        Me.Band2Value = New System.Windows.Forms.TextBox
        Me.Band4Color = New System.Windows.Forms.ComboBox
        Me.Band3Value = New System.Windows.Forms.TextBox
        Me.Band5Color = New System.Windows.Forms.ComboBox
        Me.Band4Value = New System.Windows.Forms.TextBox
        Me.tbMax = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Band1Color
        '
        Me.Band1Color.ItemHeight = 13
        Me.Band1Color.Items.AddRange(New Object() {"None", "Red", "Yellow", "Green", "Blue", "White", "Clear"})
        Me.Band1Color.Location = New System.Drawing.Point(32, 0)
        Me.Band1Color.Name = "Band1Color"
        Me.Band1Color.Size = New System.Drawing.Size(54, 21)
        Me.Band1Color.TabIndex = 72
        Me.Band1Color.TabStop = False
        '
        'tbMin
        '
        Me.tbMin.Location = New System.Drawing.Point(0, 0)
        Me.tbMin.Name = "tbMin"
        Me.tbMin.Size = New System.Drawing.Size(34, 20)
        Me.tbMin.TabIndex = 71
        Me.tbMin.Text = ""
        '
        'Band2Color
        '
        Me.Band2Color.ItemHeight = 13
        Me.Band2Color.Items.AddRange(New Object() {"None", "Red", "Yellow", "Green", "Blue", "White", "Clear"})
        Me.Band2Color.Location = New System.Drawing.Point(120, 0)
        Me.Band2Color.Name = "Band2Color"
        Me.Band2Color.Size = New System.Drawing.Size(54, 21)
        Me.Band2Color.TabIndex = 74
        Me.Band2Color.TabStop = False
        '
        'Band1Value
        '
        Me.Band1Value.Location = New System.Drawing.Point(80, 0)
        Me.Band1Value.Name = "Band1Value"
        Me.Band1Value.Size = New System.Drawing.Size(34, 20)
        Me.Band1Value.TabIndex = 73
        Me.Band1Value.Text = ""
        '
        'Band3Color
        '
        Me.Band3Color.ItemHeight = 13
        Me.Band3Color.Items.AddRange(New Object() {"None", "Red", "Yellow", "Green", "Blue", "White", "Clear"})
        Me.Band3Color.Location = New System.Drawing.Point(206, 0)
        Me.Band3Color.Name = "Band3Color"
        Me.Band3Color.Size = New System.Drawing.Size(54, 21)
        Me.Band3Color.TabIndex = 76
        Me.Band3Color.TabStop = False
        '
        'Band2Value
        '
        Me.Band2Value.Location = New System.Drawing.Point(172, 0)
        Me.Band2Value.Name = "Band2Value"
        Me.Band2Value.Size = New System.Drawing.Size(34, 20)
        Me.Band2Value.TabIndex = 75
        Me.Band2Value.Text = ""
        '
        'Band4Color
        '
        Me.Band4Color.ItemHeight = 13
        Me.Band4Color.Items.AddRange(New Object() {"None", "Red", "Yellow", "Green", "Blue", "White", "Clear"})
        Me.Band4Color.Location = New System.Drawing.Point(296, 0)
        Me.Band4Color.Name = "Band4Color"
        Me.Band4Color.Size = New System.Drawing.Size(54, 21)
        Me.Band4Color.TabIndex = 78
        Me.Band4Color.TabStop = False
        '
        'Band3Value
        '
        Me.Band3Value.Location = New System.Drawing.Point(256, 0)
        Me.Band3Value.Name = "Band3Value"
        Me.Band3Value.Size = New System.Drawing.Size(34, 20)
        Me.Band3Value.TabIndex = 77
        Me.Band3Value.Text = ""
        '
        'Band5Color
        '
        Me.Band5Color.ItemHeight = 13
        Me.Band5Color.Items.AddRange(New Object() {"None", "Red", "Yellow", "Green", "Blue", "White", "Clear"})
        Me.Band5Color.Location = New System.Drawing.Point(384, 0)
        Me.Band5Color.Name = "Band5Color"
        Me.Band5Color.Size = New System.Drawing.Size(54, 21)
        Me.Band5Color.TabIndex = 80
        Me.Band5Color.TabStop = False
        '
        'Band4Value
        '
        Me.Band4Value.Location = New System.Drawing.Point(344, 0)
        Me.Band4Value.Name = "Band4Value"
        Me.Band4Value.Size = New System.Drawing.Size(34, 20)
        Me.Band4Value.TabIndex = 79
        Me.Band4Value.Text = ""
        '
        'tbMax
        '
        Me.tbMax.Location = New System.Drawing.Point(432, 0)
        Me.tbMax.Name = "tbMax"
        Me.tbMax.Size = New System.Drawing.Size(34, 20)
        Me.tbMax.TabIndex = 81
        Me.tbMax.Text = ""
        '
        'ColorsCtl
        '
        Me.Controls.Add(Me.tbMax)
        Me.Controls.Add(Me.Band5Color)
        Me.Controls.Add(Me.Band4Value)
        Me.Controls.Add(Me.Band4Color)
        Me.Controls.Add(Me.Band3Value)
        Me.Controls.Add(Me.Band3Color)
        Me.Controls.Add(Me.Band2Value)
        Me.Controls.Add(Me.Band2Color)
        Me.Controls.Add(Me.Band1Value)
        Me.Controls.Add(Me.Band1Color)
        Me.Controls.Add(Me.tbMin)
        Me.Name = "ColorsCtl"
        Me.Size = New System.Drawing.Size(466, 20)
        Me.ResumeLayout(False)

    End Sub

End Class
