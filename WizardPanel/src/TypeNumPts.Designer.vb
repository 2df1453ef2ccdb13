<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TypeNumPts
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.NumPtsUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboSensorType = New System.Windows.Forms.ComboBox
        Me.ReadLvl5Btn = New System.Windows.Forms.Button
        Me.ReadLvl2Btn = New System.Windows.Forms.Button
        Me.ReadLvl4Btn = New System.Windows.Forms.Button
        Me.ReadLvl1Btn = New System.Windows.Forms.Button
        Me.ReadLvl3Btn = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.NumPtsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.NumPtsUpDown)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.cboSensorType)
        Me.Panel1.Controls.Add(Me.ReadLvl5Btn)
        Me.Panel1.Controls.Add(Me.ReadLvl2Btn)
        Me.Panel1.Controls.Add(Me.ReadLvl4Btn)
        Me.Panel1.Controls.Add(Me.ReadLvl1Btn)
        Me.Panel1.Controls.Add(Me.ReadLvl3Btn)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(110, 210)
        Me.Panel1.TabIndex = 51
        '
        'NumPtsUpDown
        '
        Me.NumPtsUpDown.Location = New System.Drawing.Point(25, 77)
        Me.NumPtsUpDown.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumPtsUpDown.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumPtsUpDown.Name = "NumPtsUpDown"
        Me.NumPtsUpDown.Size = New System.Drawing.Size(62, 20)
        Me.NumPtsUpDown.TabIndex = 60
        Me.NumPtsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumPtsUpDown.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(9, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 16)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "Number of Points:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(3, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 16)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Level Sensor Type:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboSensorType
        '
        Me.cboSensorType.Items.AddRange(New Object() {"Resistive", "Capacitive", "Voltage", "None", "Auto Selected"})
        Me.cboSensorType.Location = New System.Drawing.Point(3, 25)
        Me.cboSensorType.Name = "cboSensorType"
        Me.cboSensorType.Size = New System.Drawing.Size(104, 21)
        Me.cboSensorType.TabIndex = 49
        Me.cboSensorType.Text = "Resistive"
        '
        'ReadLvl5Btn
        '
        Me.ReadLvl5Btn.Location = New System.Drawing.Point(1, 188)
        Me.ReadLvl5Btn.Name = "ReadLvl5Btn"
        Me.ReadLvl5Btn.Size = New System.Drawing.Size(106, 20)
        Me.ReadLvl5Btn.TabIndex = 48
        Me.ReadLvl5Btn.Text = "Read Full Level"
        Me.ReadLvl5Btn.UseVisualStyleBackColor = True
        Me.ReadLvl5Btn.Visible = False
        '
        'ReadLvl2Btn
        '
        Me.ReadLvl2Btn.Location = New System.Drawing.Point(1, 122)
        Me.ReadLvl2Btn.Name = "ReadLvl2Btn"
        Me.ReadLvl2Btn.Size = New System.Drawing.Size(106, 20)
        Me.ReadLvl2Btn.TabIndex = 47
        Me.ReadLvl2Btn.Text = "Read 1/4 Level"
        Me.ReadLvl2Btn.UseVisualStyleBackColor = True
        '
        'ReadLvl4Btn
        '
        Me.ReadLvl4Btn.Location = New System.Drawing.Point(1, 166)
        Me.ReadLvl4Btn.Name = "ReadLvl4Btn"
        Me.ReadLvl4Btn.Size = New System.Drawing.Size(106, 20)
        Me.ReadLvl4Btn.TabIndex = 46
        Me.ReadLvl4Btn.Text = "Read 3/4 Level"
        Me.ReadLvl4Btn.UseVisualStyleBackColor = True
        Me.ReadLvl4Btn.Visible = False
        '
        'ReadLvl1Btn
        '
        Me.ReadLvl1Btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadLvl1Btn.Location = New System.Drawing.Point(1, 100)
        Me.ReadLvl1Btn.Name = "ReadLvl1Btn"
        Me.ReadLvl1Btn.Size = New System.Drawing.Size(106, 20)
        Me.ReadLvl1Btn.TabIndex = 44
        Me.ReadLvl1Btn.Text = "Read EMPTY"
        Me.ReadLvl1Btn.UseVisualStyleBackColor = True
        '
        'ReadLvl3Btn
        '
        Me.ReadLvl3Btn.Location = New System.Drawing.Point(1, 144)
        Me.ReadLvl3Btn.Name = "ReadLvl3Btn"
        Me.ReadLvl3Btn.Size = New System.Drawing.Size(106, 20)
        Me.ReadLvl3Btn.TabIndex = 45
        Me.ReadLvl3Btn.Text = "Read 1/2 Level"
        Me.ReadLvl3Btn.UseVisualStyleBackColor = True
        Me.ReadLvl3Btn.Visible = False
        '
        'TypeNumPts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "TypeNumPts"
        Me.Size = New System.Drawing.Size(109, 210)
        Me.Panel1.ResumeLayout(False)
        CType(Me.NumPtsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboSensorType As System.Windows.Forms.ComboBox
    Friend WithEvents ReadLvl5Btn As System.Windows.Forms.Button
    Friend WithEvents ReadLvl2Btn As System.Windows.Forms.Button
    Friend WithEvents ReadLvl4Btn As System.Windows.Forms.Button
    Friend WithEvents ReadLvl1Btn As System.Windows.Forms.Button
    Friend WithEvents ReadLvl3Btn As System.Windows.Forms.Button
    Friend WithEvents NumPtsUpDown As System.Windows.Forms.NumericUpDown

End Class
