<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TankControl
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.Rdg5 = New System.Windows.Forms.NumericUpDown()
        Me.Qty5 = New System.Windows.Forms.NumericUpDown()
        Me.MyGroupBox = New System.Windows.Forms.GroupBox()
        Me.TankSizeCtl = New System.Windows.Forms.TextBox()
        Me.Rdg4 = New System.Windows.Forms.NumericUpDown()
        Me.Qty4 = New System.Windows.Forms.NumericUpDown()
        Me.Rdg3 = New System.Windows.Forms.NumericUpDown()
        Me.Qty3 = New System.Windows.Forms.NumericUpDown()
        Me.Rdg2 = New System.Windows.Forms.NumericUpDown()
        Me.Qty2 = New System.Windows.Forms.NumericUpDown()
        Me.Rdg1 = New System.Windows.Forms.NumericUpDown()
        Me.Qty1 = New System.Windows.Forms.NumericUpDown()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.lblRdg = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbTank = New System.Windows.Forms.CheckBox()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        CType(Me.Rdg5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qty5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyGroupBox.SuspendLayout()
        CType(Me.Rdg4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qty4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rdg3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qty3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rdg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qty2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rdg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qty1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(36, 67)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(40, 23)
        Me.btnCopy.TabIndex = 40
        Me.btnCopy.Text = ">>>"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'Rdg5
        '
        Me.Rdg5.Location = New System.Drawing.Point(6, 192)
        Me.Rdg5.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.Rdg5.Name = "Rdg5"
        Me.Rdg5.Size = New System.Drawing.Size(48, 20)
        Me.Rdg5.TabIndex = 9
        Me.Rdg5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Qty5
        '
        Me.Qty5.DecimalPlaces = 1
        Me.Qty5.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Qty5.Location = New System.Drawing.Point(60, 192)
        Me.Qty5.Maximum = New Decimal(New Integer() {9999, 0, 0, 65536})
        Me.Qty5.Name = "Qty5"
        Me.Qty5.Size = New System.Drawing.Size(48, 20)
        Me.Qty5.TabIndex = 10
        Me.Qty5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MyGroupBox
        '
        Me.MyGroupBox.Controls.Add(Me.cboLocation)
        Me.MyGroupBox.Controls.Add(Me.TankSizeCtl)
        Me.MyGroupBox.Controls.Add(Me.btnCopy)
        Me.MyGroupBox.Controls.Add(Me.Rdg5)
        Me.MyGroupBox.Controls.Add(Me.Qty5)
        Me.MyGroupBox.Controls.Add(Me.Rdg4)
        Me.MyGroupBox.Controls.Add(Me.Qty4)
        Me.MyGroupBox.Controls.Add(Me.Rdg3)
        Me.MyGroupBox.Controls.Add(Me.Qty3)
        Me.MyGroupBox.Controls.Add(Me.Rdg2)
        Me.MyGroupBox.Controls.Add(Me.Qty2)
        Me.MyGroupBox.Controls.Add(Me.Rdg1)
        Me.MyGroupBox.Controls.Add(Me.Qty1)
        Me.MyGroupBox.Controls.Add(Me.lblQty)
        Me.MyGroupBox.Controls.Add(Me.lblRdg)
        Me.MyGroupBox.Controls.Add(Me.Label2)
        Me.MyGroupBox.Enabled = False
        Me.MyGroupBox.Location = New System.Drawing.Point(1, 4)
        Me.MyGroupBox.Name = "MyGroupBox"
        Me.MyGroupBox.Size = New System.Drawing.Size(113, 216)
        Me.MyGroupBox.TabIndex = 47
        Me.MyGroupBox.TabStop = False
        '
        'TankSizeCtl
        '
        Me.TankSizeCtl.Location = New System.Drawing.Point(46, 43)
        Me.TankSizeCtl.Name = "TankSizeCtl"
        Me.TankSizeCtl.ReadOnly = True
        Me.TankSizeCtl.Size = New System.Drawing.Size(38, 20)
        Me.TankSizeCtl.TabIndex = 42
        '
        'Rdg4
        '
        Me.Rdg4.Location = New System.Drawing.Point(6, 170)
        Me.Rdg4.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.Rdg4.Name = "Rdg4"
        Me.Rdg4.Size = New System.Drawing.Size(48, 20)
        Me.Rdg4.TabIndex = 7
        Me.Rdg4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Qty4
        '
        Me.Qty4.DecimalPlaces = 1
        Me.Qty4.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Qty4.Location = New System.Drawing.Point(60, 170)
        Me.Qty4.Maximum = New Decimal(New Integer() {9999, 0, 0, 65536})
        Me.Qty4.Name = "Qty4"
        Me.Qty4.Size = New System.Drawing.Size(48, 20)
        Me.Qty4.TabIndex = 8
        Me.Qty4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Rdg3
        '
        Me.Rdg3.Location = New System.Drawing.Point(6, 148)
        Me.Rdg3.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.Rdg3.Name = "Rdg3"
        Me.Rdg3.Size = New System.Drawing.Size(48, 20)
        Me.Rdg3.TabIndex = 5
        Me.Rdg3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Qty3
        '
        Me.Qty3.DecimalPlaces = 1
        Me.Qty3.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Qty3.Location = New System.Drawing.Point(60, 148)
        Me.Qty3.Maximum = New Decimal(New Integer() {9999, 0, 0, 65536})
        Me.Qty3.Name = "Qty3"
        Me.Qty3.Size = New System.Drawing.Size(48, 20)
        Me.Qty3.TabIndex = 6
        Me.Qty3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Rdg2
        '
        Me.Rdg2.Location = New System.Drawing.Point(6, 126)
        Me.Rdg2.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.Rdg2.Name = "Rdg2"
        Me.Rdg2.Size = New System.Drawing.Size(48, 20)
        Me.Rdg2.TabIndex = 3
        Me.Rdg2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Qty2
        '
        Me.Qty2.DecimalPlaces = 1
        Me.Qty2.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Qty2.Location = New System.Drawing.Point(60, 126)
        Me.Qty2.Maximum = New Decimal(New Integer() {9999, 0, 0, 65536})
        Me.Qty2.Name = "Qty2"
        Me.Qty2.Size = New System.Drawing.Size(48, 20)
        Me.Qty2.TabIndex = 4
        Me.Qty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Rdg1
        '
        Me.Rdg1.Location = New System.Drawing.Point(6, 104)
        Me.Rdg1.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.Rdg1.Name = "Rdg1"
        Me.Rdg1.Size = New System.Drawing.Size(48, 20)
        Me.Rdg1.TabIndex = 1
        Me.Rdg1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Qty1
        '
        Me.Qty1.DecimalPlaces = 1
        Me.Qty1.Enabled = False
        Me.Qty1.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Qty1.Location = New System.Drawing.Point(60, 104)
        Me.Qty1.Maximum = New Decimal(New Integer() {9999, 0, 0, 65536})
        Me.Qty1.Name = "Qty1"
        Me.Qty1.ReadOnly = True
        Me.Qty1.Size = New System.Drawing.Size(48, 20)
        Me.Qty1.TabIndex = 2
        Me.Qty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblQty
        '
        Me.lblQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblQty.Location = New System.Drawing.Point(56, 88)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(40, 16)
        Me.lblQty.TabIndex = 13
        Me.lblQty.Text = "Gal"
        Me.lblQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRdg
        '
        Me.lblRdg.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblRdg.Location = New System.Drawing.Point(8, 88)
        Me.lblRdg.Name = "lblRdg"
        Me.lblRdg.Size = New System.Drawing.Size(40, 16)
        Me.lblRdg.TabIndex = 12
        Me.lblRdg.Text = "Rdg"
        Me.lblRdg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(16, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Size:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbTank
        '
        Me.cbTank.Location = New System.Drawing.Point(12, 4)
        Me.cbTank.Name = "cbTank"
        Me.cbTank.Size = New System.Drawing.Size(92, 20)
        Me.cbTank.TabIndex = 48
        Me.cbTank.Text = "Enabled"
        '
        'cboLocation
        '
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Items.AddRange(New Object() {"LEFT", "FORWARD"})
        Me.cboLocation.Location = New System.Drawing.Point(11, 19)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(92, 21)
        Me.cboLocation.TabIndex = 43
        '
        'TankControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Controls.Add(Me.cbTank)
        Me.Controls.Add(Me.MyGroupBox)
        Me.Name = "TankControl"
        Me.Size = New System.Drawing.Size(118, 224)
        CType(Me.Rdg5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qty5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyGroupBox.ResumeLayout(False)
        Me.MyGroupBox.PerformLayout()
        CType(Me.Rdg4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qty4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rdg3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qty3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rdg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qty2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rdg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qty1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents Rdg5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Qty5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents MyGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Rdg4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Qty4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Rdg3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Qty3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Rdg2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Qty2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Rdg1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Qty1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents lblRdg As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbTank As System.Windows.Forms.CheckBox
    Friend WithEvents TankSizeCtl As System.Windows.Forms.TextBox
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox

End Class
