Partial Public Class WizAlarms
    Inherits WizardPanel.WizardPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WizAlarms))
        Me.lblAmps = New System.Windows.Forms.Label
        Me.lblOilP = New System.Windows.Forms.Label
        Me.lblOilT = New System.Windows.Forms.Label
        Me.lblFP = New System.Windows.Forms.Label
        Me.lblFuelRem = New System.Windows.Forms.Label
        Me.lblLowEnd = New System.Windows.Forms.Label
        Me.lblVolts = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LowEnd = New WizardPanel.TELVERIA_UpDownCtl
        Me.LowBatt = New WizardPanel.TELVERIA_UpDownCtl
        Me.LowOilP = New WizardPanel.TELVERIA_UpDownCtl
        Me.LowOilT = New WizardPanel.TELVERIA_UpDownCtl
        Me.LowFP = New WizardPanel.TELVERIA_UpDownCtl
        Me.LowRem = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiOilP = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiOilT = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiFP = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiBatt = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiAmps = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiRem = New System.Windows.Forms.TextBox
        Me.HiEnd = New System.Windows.Forms.TextBox
        Me.AmpsUnits = New System.Windows.Forms.Label
        Me.OilPUnits = New System.Windows.Forms.Label
        Me.OilTUnits = New System.Windows.Forms.Label
        Me.FFUnits = New System.Windows.Forms.Label
        Me.RemUnits = New System.Windows.Forms.Label
        Me.EndUnits = New System.Windows.Forms.Label
        Me.VoltsUnits = New System.Windows.Forms.Label
        Me.TurbineAlarms = New System.Windows.Forms.Panel
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.LowNg = New WizardPanel.TELVERIA_UpDownCtl
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.HiNp = New WizardPanel.TELVERIA_UpDownCtl
        Me.NpUnits = New System.Windows.Forms.Label
        Me.lblNp = New System.Windows.Forms.Label
        Me.HiNg = New WizardPanel.TELVERIA_UpDownCtl
        Me.NgUnits = New System.Windows.Forms.Label
        Me.lblNg = New System.Windows.Forms.Label
        Me.HiTorque = New WizardPanel.TELVERIA_UpDownCtl
        Me.TorqueUnits = New System.Windows.Forms.Label
        Me.lblTorque = New System.Windows.Forms.Label
        Me.HiITT = New WizardPanel.TELVERIA_UpDownCtl
        Me.ITTUnits = New System.Windows.Forms.Label
        Me.lblITT = New System.Windows.Forms.Label
        Me.PistonPanel = New System.Windows.Forms.Panel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.LoDIF = New System.Windows.Forms.TextBox
        Me.LoCLD = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.LowCDT = New System.Windows.Forms.TextBox
        Me.HiTIT = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiRPM = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiMAP = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiDif = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiCLD = New WizardPanel.TELVERIA_UpDownCtl
        Me.HiCHT = New WizardPanel.TELVERIA_UpDownCtl
        Me.LowCHT = New WizardPanel.TELVERIA_UpDownCtl
        Me.CDTUnits = New System.Windows.Forms.Label
        Me.lblCDT = New System.Windows.Forms.Label
        Me.HiCDT = New WizardPanel.TELVERIA_UpDownCtl
        Me.TITUnits = New System.Windows.Forms.Label
        Me.CHTUnits = New System.Windows.Forms.Label
        Me.CLDUnits = New System.Windows.Forms.Label
        Me.DIFUnits = New System.Windows.Forms.Label
        Me.MAPUnits = New System.Windows.Forms.Label
        Me.RPMUnits = New System.Windows.Forms.Label
        Me.lblCHT = New System.Windows.Forms.Label
        Me.lblCLD = New System.Windows.Forms.Label
        Me.lblDIF = New System.Windows.Forms.Label
        Me.lblMAP = New System.Windows.Forms.Label
        Me.lblRPM = New System.Windows.Forms.Label
        Me.lblTIT = New System.Windows.Forms.Label
        Me.LowMAP = New WizardPanel.TELVERIA_UpDownCtl
        Me.LoMAP = New WizardPanel.TELVERIA_UpDownCtl
        Me.FPUnits = New System.Windows.Forms.Label
        Me.LowFF = New WizardPanel.TELVERIA_UpDownCtl
        Me.lblFF = New System.Windows.Forms.Label
        Me.HiFF = New WizardPanel.TELVERIA_UpDownCtl
        Me.LowAmps = New System.Windows.Forms.TextBox
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TurbineAlarms.SuspendLayout()
        Me.PistonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture
        '
        Me.Picture.Size = New System.Drawing.Size(192, 272)
        '
        'lblTitle
        '
        Me.lblTitle.Text = "EDM Alarms"
        '
        'lblAmps
        '
        Me.lblAmps.Location = New System.Drawing.Point(256, 49)
        Me.lblAmps.Name = "lblAmps"
        Me.lblAmps.Size = New System.Drawing.Size(88, 16)
        Me.lblAmps.TabIndex = 3
        Me.lblAmps.Text = "AMPS:"
        Me.lblAmps.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOilP
        '
        Me.lblOilP.Location = New System.Drawing.Point(256, 162)
        Me.lblOilP.Name = "lblOilP"
        Me.lblOilP.Size = New System.Drawing.Size(88, 16)
        Me.lblOilP.TabIndex = 6
        Me.lblOilP.Text = "OIL PRESS:"
        Me.lblOilP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOilT
        '
        Me.lblOilT.Location = New System.Drawing.Point(256, 146)
        Me.lblOilT.Name = "lblOilT"
        Me.lblOilT.Size = New System.Drawing.Size(88, 16)
        Me.lblOilT.TabIndex = 7
        Me.lblOilT.Text = "OIL TEMP:"
        Me.lblOilT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFP
        '
        Me.lblFP.Location = New System.Drawing.Point(256, 114)
        Me.lblFP.Name = "lblFP"
        Me.lblFP.Size = New System.Drawing.Size(88, 16)
        Me.lblFP.TabIndex = 9
        Me.lblFP.Text = "FUEL PRESS:"
        Me.lblFP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuelRem
        '
        Me.lblFuelRem.Location = New System.Drawing.Point(256, 98)
        Me.lblFuelRem.Name = "lblFuelRem"
        Me.lblFuelRem.Size = New System.Drawing.Size(88, 16)
        Me.lblFuelRem.TabIndex = 10
        Me.lblFuelRem.Text = "FUEL REM:"
        Me.lblFuelRem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowEnd
        '
        Me.lblLowEnd.Location = New System.Drawing.Point(256, 82)
        Me.lblLowEnd.Name = "lblLowEnd"
        Me.lblLowEnd.Size = New System.Drawing.Size(88, 16)
        Me.lblLowEnd.TabIndex = 11
        Me.lblLowEnd.Text = "FUEL LOW:"
        Me.lblLowEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVolts
        '
        Me.lblVolts.Location = New System.Drawing.Point(256, 66)
        Me.lblVolts.Name = "lblVolts"
        Me.lblVolts.Size = New System.Drawing.Size(88, 16)
        Me.lblVolts.TabIndex = 15
        Me.lblVolts.Text = "BATTERY:"
        Me.lblVolts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(344, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 16)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "High Alarm"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(400, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 135
        Me.Label15.Text = "Low Alarm"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(16, 16)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(202, 272)
        Me.RichTextBox1.TabIndex = 136
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'LowEnd
        '
        Me.LowEnd.DecimalPlaces = 0
        Me.LowEnd.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LowEnd.Location = New System.Drawing.Point(408, 80)
        Me.LowEnd.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.LowEnd.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LowEnd.Name = "LowEnd"
        Me.LowEnd.ReadOnly = False
        Me.LowEnd.Size = New System.Drawing.Size(64, 20)
        Me.LowEnd.TabIndex = 140
        Me.LowEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowEnd.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'LowBatt
        '
        Me.LowBatt.DecimalPlaces = 1
        Me.LowBatt.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.LowBatt.Location = New System.Drawing.Point(408, 64)
        Me.LowBatt.Maximum = New Decimal(New Integer() {35, 0, 0, 0})
        Me.LowBatt.Minimum = New Decimal(New Integer() {85, 0, 0, 65536})
        Me.LowBatt.Name = "LowBatt"
        Me.LowBatt.ReadOnly = False
        Me.LowBatt.Size = New System.Drawing.Size(64, 20)
        Me.LowBatt.TabIndex = 148
        Me.LowBatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowBatt.Value = New Decimal(New Integer() {85, 0, 0, 65536})
        '
        'LowOilP
        '
        Me.LowOilP.DecimalPlaces = 0
        Me.LowOilP.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LowOilP.Location = New System.Drawing.Point(408, 160)
        Me.LowOilP.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LowOilP.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LowOilP.Name = "LowOilP"
        Me.LowOilP.ReadOnly = False
        Me.LowOilP.Size = New System.Drawing.Size(64, 20)
        Me.LowOilP.TabIndex = 152
        Me.LowOilP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowOilP.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'LowOilT
        '
        Me.LowOilT.DecimalPlaces = 0
        Me.LowOilT.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.LowOilT.Location = New System.Drawing.Point(408, 144)
        Me.LowOilT.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.LowOilT.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.LowOilT.Name = "LowOilT"
        Me.LowOilT.ReadOnly = False
        Me.LowOilT.Size = New System.Drawing.Size(64, 20)
        Me.LowOilT.TabIndex = 153
        Me.LowOilT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowOilT.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'LowFP
        '
        Me.LowFP.DecimalPlaces = 1
        Me.LowFP.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.LowFP.Location = New System.Drawing.Point(408, 112)
        Me.LowFP.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.LowFP.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LowFP.Name = "LowFP"
        Me.LowFP.ReadOnly = False
        Me.LowFP.Size = New System.Drawing.Size(64, 20)
        Me.LowFP.TabIndex = 155
        Me.LowFP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowFP.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'LowRem
        '
        Me.LowRem.DecimalPlaces = 1
        Me.LowRem.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LowRem.Location = New System.Drawing.Point(408, 96)
        Me.LowRem.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.LowRem.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LowRem.Name = "LowRem"
        Me.LowRem.ReadOnly = False
        Me.LowRem.Size = New System.Drawing.Size(64, 20)
        Me.LowRem.TabIndex = 156
        Me.LowRem.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowRem.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'HiOilP
        '
        Me.HiOilP.DecimalPlaces = 0
        Me.HiOilP.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HiOilP.Location = New System.Drawing.Point(344, 160)
        Me.HiOilP.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.HiOilP.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiOilP.Name = "HiOilP"
        Me.HiOilP.ReadOnly = False
        Me.HiOilP.Size = New System.Drawing.Size(64, 20)
        Me.HiOilP.TabIndex = 165
        Me.HiOilP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiOilP.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'HiOilT
        '
        Me.HiOilT.DecimalPlaces = 0
        Me.HiOilT.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.HiOilT.Location = New System.Drawing.Point(344, 144)
        Me.HiOilT.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.HiOilT.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.HiOilT.Name = "HiOilT"
        Me.HiOilT.ReadOnly = False
        Me.HiOilT.Size = New System.Drawing.Size(64, 20)
        Me.HiOilT.TabIndex = 166
        Me.HiOilT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiOilT.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'HiFP
        '
        Me.HiFP.DecimalPlaces = 1
        Me.HiFP.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.HiFP.Location = New System.Drawing.Point(344, 112)
        Me.HiFP.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.HiFP.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiFP.Name = "HiFP"
        Me.HiFP.ReadOnly = False
        Me.HiFP.Size = New System.Drawing.Size(64, 20)
        Me.HiFP.TabIndex = 168
        Me.HiFP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiFP.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'HiBatt
        '
        Me.HiBatt.DecimalPlaces = 1
        Me.HiBatt.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.HiBatt.Location = New System.Drawing.Point(344, 64)
        Me.HiBatt.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.HiBatt.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.HiBatt.Name = "HiBatt"
        Me.HiBatt.ReadOnly = False
        Me.HiBatt.Size = New System.Drawing.Size(64, 20)
        Me.HiBatt.TabIndex = 162
        Me.HiBatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiBatt.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'HiAmps
        '
        Me.HiAmps.DecimalPlaces = 0
        Me.HiAmps.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.HiAmps.Location = New System.Drawing.Point(344, 48)
        Me.HiAmps.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.HiAmps.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiAmps.Name = "HiAmps"
        Me.HiAmps.ReadOnly = False
        Me.HiAmps.Size = New System.Drawing.Size(64, 20)
        Me.HiAmps.TabIndex = 163
        Me.HiAmps.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiAmps.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'HiRem
        '
        Me.HiRem.BackColor = System.Drawing.Color.LightSteelBlue
        Me.HiRem.Location = New System.Drawing.Point(344, 96)
        Me.HiRem.Name = "HiRem"
        Me.HiRem.ReadOnly = True
        Me.HiRem.Size = New System.Drawing.Size(64, 20)
        Me.HiRem.TabIndex = 173
        Me.HiRem.TabStop = False
        '
        'HiEnd
        '
        Me.HiEnd.BackColor = System.Drawing.Color.LightSteelBlue
        Me.HiEnd.Location = New System.Drawing.Point(344, 80)
        Me.HiEnd.Name = "HiEnd"
        Me.HiEnd.ReadOnly = True
        Me.HiEnd.Size = New System.Drawing.Size(64, 20)
        Me.HiEnd.TabIndex = 174
        Me.HiEnd.TabStop = False
        '
        'AmpsUnits
        '
        Me.AmpsUnits.Location = New System.Drawing.Point(480, 50)
        Me.AmpsUnits.Name = "AmpsUnits"
        Me.AmpsUnits.Size = New System.Drawing.Size(50, 16)
        Me.AmpsUnits.TabIndex = 178
        Me.AmpsUnits.Text = "Amps"
        '
        'OilPUnits
        '
        Me.OilPUnits.Location = New System.Drawing.Point(480, 162)
        Me.OilPUnits.Name = "OilPUnits"
        Me.OilPUnits.Size = New System.Drawing.Size(50, 16)
        Me.OilPUnits.TabIndex = 180
        Me.OilPUnits.Text = "PSI"
        '
        'OilTUnits
        '
        Me.OilTUnits.Location = New System.Drawing.Point(480, 146)
        Me.OilTUnits.Name = "OilTUnits"
        Me.OilTUnits.Size = New System.Drawing.Size(50, 16)
        Me.OilTUnits.TabIndex = 181
        Me.OilTUnits.Text = "Degrees"
        '
        'FFUnits
        '
        Me.FFUnits.Location = New System.Drawing.Point(480, 130)
        Me.FFUnits.Name = "FFUnits"
        Me.FFUnits.Size = New System.Drawing.Size(50, 16)
        Me.FFUnits.TabIndex = 183
        Me.FFUnits.Text = "GPH"
        '
        'RemUnits
        '
        Me.RemUnits.Location = New System.Drawing.Point(480, 98)
        Me.RemUnits.Name = "RemUnits"
        Me.RemUnits.Size = New System.Drawing.Size(50, 16)
        Me.RemUnits.TabIndex = 184
        Me.RemUnits.Text = "Gallons"
        '
        'EndUnits
        '
        Me.EndUnits.Location = New System.Drawing.Point(480, 82)
        Me.EndUnits.Name = "EndUnits"
        Me.EndUnits.Size = New System.Drawing.Size(50, 16)
        Me.EndUnits.TabIndex = 185
        Me.EndUnits.Text = "Minutes"
        '
        'VoltsUnits
        '
        Me.VoltsUnits.Location = New System.Drawing.Point(480, 66)
        Me.VoltsUnits.Name = "VoltsUnits"
        Me.VoltsUnits.Size = New System.Drawing.Size(50, 16)
        Me.VoltsUnits.TabIndex = 189
        Me.VoltsUnits.Text = "VDC"
        '
        'TurbineAlarms
        '
        Me.TurbineAlarms.Controls.Add(Me.TextBox9)
        Me.TurbineAlarms.Controls.Add(Me.LowNg)
        Me.TurbineAlarms.Controls.Add(Me.TextBox8)
        Me.TurbineAlarms.Controls.Add(Me.TextBox7)
        Me.TurbineAlarms.Controls.Add(Me.HiNp)
        Me.TurbineAlarms.Controls.Add(Me.NpUnits)
        Me.TurbineAlarms.Controls.Add(Me.lblNp)
        Me.TurbineAlarms.Controls.Add(Me.HiNg)
        Me.TurbineAlarms.Controls.Add(Me.NgUnits)
        Me.TurbineAlarms.Controls.Add(Me.lblNg)
        Me.TurbineAlarms.Controls.Add(Me.HiTorque)
        Me.TurbineAlarms.Controls.Add(Me.TorqueUnits)
        Me.TurbineAlarms.Controls.Add(Me.lblTorque)
        Me.TurbineAlarms.Controls.Add(Me.HiITT)
        Me.TurbineAlarms.Controls.Add(Me.ITTUnits)
        Me.TurbineAlarms.Controls.Add(Me.lblITT)
        Me.TurbineAlarms.Location = New System.Drawing.Point(224, 184)
        Me.TurbineAlarms.Name = "TurbineAlarms"
        Me.TurbineAlarms.Size = New System.Drawing.Size(304, 120)
        Me.TurbineAlarms.TabIndex = 191
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox9.Location = New System.Drawing.Point(184, 48)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(64, 20)
        Me.TextBox9.TabIndex = 227
        Me.TextBox9.TabStop = False
        '
        'LowNg
        '
        Me.LowNg.DecimalPlaces = 0
        Me.LowNg.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LowNg.Location = New System.Drawing.Point(184, 32)
        Me.LowNg.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LowNg.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LowNg.Name = "LowNg"
        Me.LowNg.ReadOnly = False
        Me.LowNg.Size = New System.Drawing.Size(64, 20)
        Me.LowNg.TabIndex = 199
        Me.LowNg.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowNg.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox8.Location = New System.Drawing.Point(184, 15)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(64, 20)
        Me.TextBox8.TabIndex = 226
        Me.TextBox8.TabStop = False
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox7.Location = New System.Drawing.Point(184, 0)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(64, 20)
        Me.TextBox7.TabIndex = 225
        Me.TextBox7.TabStop = False
        '
        'HiNp
        '
        Me.HiNp.DecimalPlaces = 0
        Me.HiNp.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HiNp.Location = New System.Drawing.Point(120, 48)
        Me.HiNp.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.HiNp.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiNp.Name = "HiNp"
        Me.HiNp.ReadOnly = False
        Me.HiNp.Size = New System.Drawing.Size(64, 20)
        Me.HiNp.TabIndex = 196
        Me.HiNp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiNp.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'NpUnits
        '
        Me.NpUnits.Location = New System.Drawing.Point(256, 48)
        Me.NpUnits.Name = "NpUnits"
        Me.NpUnits.Size = New System.Drawing.Size(50, 16)
        Me.NpUnits.TabIndex = 197
        Me.NpUnits.Text = "RPM"
        '
        'lblNp
        '
        Me.lblNp.Location = New System.Drawing.Point(32, 48)
        Me.lblNp.Name = "lblNp"
        Me.lblNp.Size = New System.Drawing.Size(88, 16)
        Me.lblNp.TabIndex = 195
        Me.lblNp.Text = "Np PROP:"
        Me.lblNp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HiNg
        '
        Me.HiNg.DecimalPlaces = 0
        Me.HiNg.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HiNg.Location = New System.Drawing.Point(120, 32)
        Me.HiNg.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.HiNg.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiNg.Name = "HiNg"
        Me.HiNg.ReadOnly = False
        Me.HiNg.Size = New System.Drawing.Size(64, 20)
        Me.HiNg.TabIndex = 192
        Me.HiNg.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiNg.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'NgUnits
        '
        Me.NgUnits.Location = New System.Drawing.Point(256, 32)
        Me.NgUnits.Name = "NgUnits"
        Me.NgUnits.Size = New System.Drawing.Size(50, 16)
        Me.NgUnits.TabIndex = 193
        Me.NgUnits.Text = "%"
        '
        'lblNg
        '
        Me.lblNg.Location = New System.Drawing.Point(32, 32)
        Me.lblNg.Name = "lblNg"
        Me.lblNg.Size = New System.Drawing.Size(88, 16)
        Me.lblNg.TabIndex = 191
        Me.lblNg.Text = "Ng:"
        Me.lblNg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HiTorque
        '
        Me.HiTorque.DecimalPlaces = 0
        Me.HiTorque.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HiTorque.Location = New System.Drawing.Point(120, 16)
        Me.HiTorque.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.HiTorque.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiTorque.Name = "HiTorque"
        Me.HiTorque.ReadOnly = False
        Me.HiTorque.Size = New System.Drawing.Size(64, 20)
        Me.HiTorque.TabIndex = 187
        Me.HiTorque.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiTorque.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'TorqueUnits
        '
        Me.TorqueUnits.Location = New System.Drawing.Point(256, 16)
        Me.TorqueUnits.Name = "TorqueUnits"
        Me.TorqueUnits.Size = New System.Drawing.Size(50, 16)
        Me.TorqueUnits.TabIndex = 188
        Me.TorqueUnits.Text = "%"
        '
        'lblTorque
        '
        Me.lblTorque.Location = New System.Drawing.Point(32, 16)
        Me.lblTorque.Name = "lblTorque"
        Me.lblTorque.Size = New System.Drawing.Size(88, 16)
        Me.lblTorque.TabIndex = 185
        Me.lblTorque.Text = "TORQUE:"
        Me.lblTorque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HiITT
        '
        Me.HiITT.DecimalPlaces = 0
        Me.HiITT.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HiITT.Location = New System.Drawing.Point(120, 0)
        Me.HiITT.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.HiITT.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiITT.Name = "HiITT"
        Me.HiITT.ReadOnly = False
        Me.HiITT.Size = New System.Drawing.Size(64, 20)
        Me.HiITT.TabIndex = 183
        Me.HiITT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiITT.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'ITTUnits
        '
        Me.ITTUnits.Location = New System.Drawing.Point(256, 0)
        Me.ITTUnits.Name = "ITTUnits"
        Me.ITTUnits.Size = New System.Drawing.Size(50, 16)
        Me.ITTUnits.TabIndex = 184
        Me.ITTUnits.Text = "DEG"
        '
        'lblITT
        '
        Me.lblITT.Location = New System.Drawing.Point(32, 0)
        Me.lblITT.Name = "lblITT"
        Me.lblITT.Size = New System.Drawing.Size(88, 16)
        Me.lblITT.TabIndex = 181
        Me.lblITT.Text = "ITT:"
        Me.lblITT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PistonPanel
        '
        Me.PistonPanel.Controls.Add(Me.TextBox1)
        Me.PistonPanel.Controls.Add(Me.TextBox2)
        Me.PistonPanel.Controls.Add(Me.TextBox4)
        Me.PistonPanel.Controls.Add(Me.LoDIF)
        Me.PistonPanel.Controls.Add(Me.LoCLD)
        Me.PistonPanel.Controls.Add(Me.TextBox5)
        Me.PistonPanel.Controls.Add(Me.LowCDT)
        Me.PistonPanel.Controls.Add(Me.HiTIT)
        Me.PistonPanel.Controls.Add(Me.HiRPM)
        Me.PistonPanel.Controls.Add(Me.HiMAP)
        Me.PistonPanel.Controls.Add(Me.HiDif)
        Me.PistonPanel.Controls.Add(Me.HiCLD)
        Me.PistonPanel.Controls.Add(Me.HiCHT)
        Me.PistonPanel.Controls.Add(Me.LowCHT)
        Me.PistonPanel.Controls.Add(Me.CDTUnits)
        Me.PistonPanel.Controls.Add(Me.lblCDT)
        Me.PistonPanel.Controls.Add(Me.HiCDT)
        Me.PistonPanel.Controls.Add(Me.TITUnits)
        Me.PistonPanel.Controls.Add(Me.CHTUnits)
        Me.PistonPanel.Controls.Add(Me.CLDUnits)
        Me.PistonPanel.Controls.Add(Me.DIFUnits)
        Me.PistonPanel.Controls.Add(Me.MAPUnits)
        Me.PistonPanel.Controls.Add(Me.RPMUnits)
        Me.PistonPanel.Controls.Add(Me.lblCHT)
        Me.PistonPanel.Controls.Add(Me.lblCLD)
        Me.PistonPanel.Controls.Add(Me.lblDIF)
        Me.PistonPanel.Controls.Add(Me.lblMAP)
        Me.PistonPanel.Controls.Add(Me.lblRPM)
        Me.PistonPanel.Controls.Add(Me.lblTIT)
        Me.PistonPanel.Controls.Add(Me.LowMAP)
        Me.PistonPanel.Controls.Add(Me.LoMAP)
        Me.PistonPanel.Location = New System.Drawing.Point(216, 176)
        Me.PistonPanel.Name = "PistonPanel"
        Me.PistonPanel.Size = New System.Drawing.Size(320, 128)
        Me.PistonPanel.TabIndex = 192
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox1.Location = New System.Drawing.Point(192, 104)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(64, 20)
        Me.TextBox1.TabIndex = 222
        Me.TextBox1.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox2.Location = New System.Drawing.Point(192, 88)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(64, 20)
        Me.TextBox2.TabIndex = 223
        Me.TextBox2.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox4.Location = New System.Drawing.Point(192, 72)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(64, 20)
        Me.TextBox4.TabIndex = 216
        Me.TextBox4.TabStop = False
        '
        'LoDIF
        '
        Me.LoDIF.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LoDIF.Location = New System.Drawing.Point(192, 56)
        Me.LoDIF.Name = "LoDIF"
        Me.LoDIF.ReadOnly = True
        Me.LoDIF.Size = New System.Drawing.Size(64, 20)
        Me.LoDIF.TabIndex = 207
        Me.LoDIF.TabStop = False
        '
        'LoCLD
        '
        Me.LoCLD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LoCLD.Location = New System.Drawing.Point(192, 40)
        Me.LoCLD.Name = "LoCLD"
        Me.LoCLD.ReadOnly = True
        Me.LoCLD.Size = New System.Drawing.Size(64, 20)
        Me.LoCLD.TabIndex = 204
        Me.LoCLD.TabStop = False
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox5.Location = New System.Drawing.Point(192, 25)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(64, 20)
        Me.TextBox5.TabIndex = 225
        Me.TextBox5.TabStop = False
        '
        'LowCDT
        '
        Me.LowCDT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LowCDT.Location = New System.Drawing.Point(192, 7)
        Me.LowCDT.Name = "LowCDT"
        Me.LowCDT.ReadOnly = True
        Me.LowCDT.Size = New System.Drawing.Size(64, 20)
        Me.LowCDT.TabIndex = 224
        Me.LowCDT.TabStop = False
        '
        'HiTIT
        '
        Me.HiTIT.DecimalPlaces = 0
        Me.HiTIT.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.HiTIT.Location = New System.Drawing.Point(128, 104)
        Me.HiTIT.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.HiTIT.Minimum = New Decimal(New Integer() {650, 0, 0, 0})
        Me.HiTIT.Name = "HiTIT"
        Me.HiTIT.ReadOnly = True
        Me.HiTIT.Size = New System.Drawing.Size(64, 20)
        Me.HiTIT.TabIndex = 197
        Me.HiTIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiTIT.Value = New Decimal(New Integer() {650, 0, 0, 0})
        '
        'HiRPM
        '
        Me.HiRPM.DecimalPlaces = 0
        Me.HiRPM.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.HiRPM.Location = New System.Drawing.Point(128, 88)
        Me.HiRPM.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.HiRPM.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.HiRPM.Name = "HiRPM"
        Me.HiRPM.ReadOnly = False
        Me.HiRPM.Size = New System.Drawing.Size(64, 20)
        Me.HiRPM.TabIndex = 201
        Me.HiRPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiRPM.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'HiMAP
        '
        Me.HiMAP.DecimalPlaces = 1
        Me.HiMAP.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.HiMAP.Location = New System.Drawing.Point(128, 72)
        Me.HiMAP.Maximum = New Decimal(New Integer() {105, 0, 0, 0})
        Me.HiMAP.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.HiMAP.Name = "HiMAP"
        Me.HiMAP.ReadOnly = False
        Me.HiMAP.Size = New System.Drawing.Size(64, 20)
        Me.HiMAP.TabIndex = 202
        Me.HiMAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiMAP.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'HiDif
        '
        Me.HiDif.DecimalPlaces = 0
        Me.HiDif.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.HiDif.Location = New System.Drawing.Point(128, 56)
        Me.HiDif.Maximum = New Decimal(New Integer() {990, 0, 0, 0})
        Me.HiDif.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.HiDif.Name = "HiDif"
        Me.HiDif.ReadOnly = False
        Me.HiDif.Size = New System.Drawing.Size(64, 20)
        Me.HiDif.TabIndex = 198
        Me.HiDif.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiDif.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'HiCLD
        '
        Me.HiCLD.DecimalPlaces = 0
        Me.HiCLD.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.HiCLD.Location = New System.Drawing.Point(128, 40)
        Me.HiCLD.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.HiCLD.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.HiCLD.Name = "HiCLD"
        Me.HiCLD.ReadOnly = False
        Me.HiCLD.Size = New System.Drawing.Size(64, 20)
        Me.HiCLD.TabIndex = 199
        Me.HiCLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiCLD.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'HiCHT
        '
        Me.HiCHT.DecimalPlaces = 0
        Me.HiCHT.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.HiCHT.Location = New System.Drawing.Point(128, 24)
        Me.HiCHT.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.HiCHT.Minimum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.HiCHT.Name = "HiCHT"
        Me.HiCHT.ReadOnly = True
        Me.HiCHT.Size = New System.Drawing.Size(64, 20)
        Me.HiCHT.TabIndex = 200
        Me.HiCHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiCHT.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'LowCHT
        '
        Me.LowCHT.DecimalPlaces = 0
        Me.LowCHT.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LowCHT.Location = New System.Drawing.Point(192, 24)
        Me.LowCHT.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LowCHT.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LowCHT.Name = "LowCHT"
        Me.LowCHT.ReadOnly = True
        Me.LowCHT.Size = New System.Drawing.Size(64, 20)
        Me.LowCHT.TabIndex = 203
        Me.LowCHT.TabStop = False
        Me.LowCHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowCHT.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'CDTUnits
        '
        Me.CDTUnits.Location = New System.Drawing.Point(264, 10)
        Me.CDTUnits.Name = "CDTUnits"
        Me.CDTUnits.Size = New System.Drawing.Size(50, 16)
        Me.CDTUnits.TabIndex = 220
        Me.CDTUnits.Text = "Degrees"
        '
        'lblCDT
        '
        Me.lblCDT.Location = New System.Drawing.Point(40, 10)
        Me.lblCDT.Name = "lblCDT"
        Me.lblCDT.Size = New System.Drawing.Size(88, 16)
        Me.lblCDT.TabIndex = 219
        Me.lblCDT.Text = "CDT:"
        Me.lblCDT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HiCDT
        '
        Me.HiCDT.DecimalPlaces = 0
        Me.HiCDT.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HiCDT.Location = New System.Drawing.Point(128, 7)
        Me.HiCDT.Maximum = New Decimal(New Integer() {750, 0, 0, 0})
        Me.HiCDT.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiCDT.Name = "HiCDT"
        Me.HiCDT.ReadOnly = False
        Me.HiCDT.Size = New System.Drawing.Size(64, 20)
        Me.HiCDT.TabIndex = 217
        Me.HiCDT.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiCDT.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'TITUnits
        '
        Me.TITUnits.Location = New System.Drawing.Point(264, 106)
        Me.TITUnits.Name = "TITUnits"
        Me.TITUnits.Size = New System.Drawing.Size(50, 16)
        Me.TITUnits.TabIndex = 214
        Me.TITUnits.Text = "Degrees"
        '
        'CHTUnits
        '
        Me.CHTUnits.Location = New System.Drawing.Point(264, 26)
        Me.CHTUnits.Name = "CHTUnits"
        Me.CHTUnits.Size = New System.Drawing.Size(50, 16)
        Me.CHTUnits.TabIndex = 213
        Me.CHTUnits.Text = "Degrees"
        '
        'CLDUnits
        '
        Me.CLDUnits.Location = New System.Drawing.Point(264, 42)
        Me.CLDUnits.Name = "CLDUnits"
        Me.CLDUnits.Size = New System.Drawing.Size(50, 16)
        Me.CLDUnits.TabIndex = 212
        Me.CLDUnits.Text = "Deg/Min."
        '
        'DIFUnits
        '
        Me.DIFUnits.Location = New System.Drawing.Point(264, 58)
        Me.DIFUnits.Name = "DIFUnits"
        Me.DIFUnits.Size = New System.Drawing.Size(50, 16)
        Me.DIFUnits.TabIndex = 211
        Me.DIFUnits.Text = "Degrees"
        '
        'MAPUnits
        '
        Me.MAPUnits.Location = New System.Drawing.Point(264, 74)
        Me.MAPUnits.Name = "MAPUnits"
        Me.MAPUnits.Size = New System.Drawing.Size(56, 16)
        Me.MAPUnits.TabIndex = 210
        Me.MAPUnits.Text = "In Hg abs"
        '
        'RPMUnits
        '
        Me.RPMUnits.Location = New System.Drawing.Point(264, 90)
        Me.RPMUnits.Name = "RPMUnits"
        Me.RPMUnits.Size = New System.Drawing.Size(50, 16)
        Me.RPMUnits.TabIndex = 209
        Me.RPMUnits.Text = "RPM"
        '
        'lblCHT
        '
        Me.lblCHT.Location = New System.Drawing.Point(40, 26)
        Me.lblCHT.Name = "lblCHT"
        Me.lblCHT.Size = New System.Drawing.Size(88, 16)
        Me.lblCHT.TabIndex = 196
        Me.lblCHT.Text = "CHT:"
        Me.lblCHT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCLD
        '
        Me.lblCLD.Location = New System.Drawing.Point(8, 42)
        Me.lblCLD.Name = "lblCLD"
        Me.lblCLD.Size = New System.Drawing.Size(120, 16)
        Me.lblCLD.TabIndex = 195
        Me.lblCLD.Text = "SHOCK COOL (CLD):"
        Me.lblCLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDIF
        '
        Me.lblDIF.Location = New System.Drawing.Point(16, 58)
        Me.lblDIF.Name = "lblDIF"
        Me.lblDIF.Size = New System.Drawing.Size(112, 16)
        Me.lblDIF.TabIndex = 194
        Me.lblDIF.Text = "EGT SPAN (DIF):"
        Me.lblDIF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAP
        '
        Me.lblMAP.Location = New System.Drawing.Point(40, 74)
        Me.lblMAP.Name = "lblMAP"
        Me.lblMAP.Size = New System.Drawing.Size(88, 16)
        Me.lblMAP.TabIndex = 193
        Me.lblMAP.Text = "MAP:"
        Me.lblMAP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRPM
        '
        Me.lblRPM.Location = New System.Drawing.Point(40, 90)
        Me.lblRPM.Name = "lblRPM"
        Me.lblRPM.Size = New System.Drawing.Size(88, 16)
        Me.lblRPM.TabIndex = 192
        Me.lblRPM.Text = "RPM:"
        Me.lblRPM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTIT
        '
        Me.lblTIT.Location = New System.Drawing.Point(40, 106)
        Me.lblTIT.Name = "lblTIT"
        Me.lblTIT.Size = New System.Drawing.Size(88, 16)
        Me.lblTIT.TabIndex = 191
        Me.lblTIT.Text = "TIT:"
        Me.lblTIT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LowMAP
        '
        Me.LowMAP.DecimalPlaces = 1
        Me.LowMAP.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.LowMAP.Location = New System.Drawing.Point(192, 72)
        Me.LowMAP.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LowMAP.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LowMAP.Name = "LowMAP"
        Me.LowMAP.ReadOnly = False
        Me.LowMAP.Size = New System.Drawing.Size(64, 20)
        Me.LowMAP.TabIndex = 215
        Me.LowMAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowMAP.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'LoMAP
        '
        Me.LoMAP.DecimalPlaces = 0
        Me.LoMAP.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LoMAP.Location = New System.Drawing.Point(192, 72)
        Me.LoMAP.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LoMAP.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LoMAP.Name = "LoMAP"
        Me.LoMAP.ReadOnly = True
        Me.LoMAP.Size = New System.Drawing.Size(64, 20)
        Me.LoMAP.TabIndex = 221
        Me.LoMAP.TabStop = False
        Me.LoMAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LoMAP.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'FPUnits
        '
        Me.FPUnits.Location = New System.Drawing.Point(480, 114)
        Me.FPUnits.Name = "FPUnits"
        Me.FPUnits.Size = New System.Drawing.Size(50, 16)
        Me.FPUnits.TabIndex = 196
        Me.FPUnits.Text = "PSI"
        '
        'LowFF
        '
        Me.LowFF.DecimalPlaces = 0
        Me.LowFF.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LowFF.Location = New System.Drawing.Point(408, 128)
        Me.LowFF.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LowFF.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LowFF.Name = "LowFF"
        Me.LowFF.ReadOnly = False
        Me.LowFF.Size = New System.Drawing.Size(64, 20)
        Me.LowFF.TabIndex = 194
        Me.LowFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.LowFF.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblFF
        '
        Me.lblFF.Location = New System.Drawing.Point(256, 130)
        Me.lblFF.Name = "lblFF"
        Me.lblFF.Size = New System.Drawing.Size(88, 16)
        Me.lblFF.TabIndex = 193
        Me.lblFF.Text = "FUEL FLOW:"
        Me.lblFF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HiFF
        '
        Me.HiFF.DecimalPlaces = 0
        Me.HiFF.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HiFF.Location = New System.Drawing.Point(344, 128)
        Me.HiFF.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.HiFF.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HiFF.Name = "HiFF"
        Me.HiFF.ReadOnly = True
        Me.HiFF.Size = New System.Drawing.Size(64, 20)
        Me.HiFF.TabIndex = 204
        Me.HiFF.TabStop = False
        Me.HiFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.HiFF.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'LowAmps
        '
        Me.LowAmps.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LowAmps.Location = New System.Drawing.Point(408, 48)
        Me.LowAmps.Name = "LowAmps"
        Me.LowAmps.ReadOnly = True
        Me.LowAmps.Size = New System.Drawing.Size(64, 20)
        Me.LowAmps.TabIndex = 225
        Me.LowAmps.TabStop = False
        '
        'WizAlarms
        '
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.LowOilP)
        Me.Controls.Add(Me.HiOilP)
        Me.Controls.Add(Me.HiOilT)
        Me.Controls.Add(Me.HiFF)
        Me.Controls.Add(Me.LowOilT)
        Me.Controls.Add(Me.FPUnits)
        Me.Controls.Add(Me.LowFF)
        Me.Controls.Add(Me.lblFF)
        Me.Controls.Add(Me.VoltsUnits)
        Me.Controls.Add(Me.EndUnits)
        Me.Controls.Add(Me.RemUnits)
        Me.Controls.Add(Me.FFUnits)
        Me.Controls.Add(Me.OilTUnits)
        Me.Controls.Add(Me.OilPUnits)
        Me.Controls.Add(Me.AmpsUnits)
        Me.Controls.Add(Me.HiFP)
        Me.Controls.Add(Me.HiRem)
        Me.Controls.Add(Me.LowFP)
        Me.Controls.Add(Me.LowRem)
        Me.Controls.Add(Me.LowEnd)
        Me.Controls.Add(Me.LowBatt)
        Me.Controls.Add(Me.HiEnd)
        Me.Controls.Add(Me.HiBatt)
        Me.Controls.Add(Me.HiAmps)
        Me.Controls.Add(Me.lblVolts)
        Me.Controls.Add(Me.lblLowEnd)
        Me.Controls.Add(Me.lblFuelRem)
        Me.Controls.Add(Me.lblFP)
        Me.Controls.Add(Me.lblOilT)
        Me.Controls.Add(Me.lblOilP)
        Me.Controls.Add(Me.lblAmps)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.LowAmps)
        Me.Controls.Add(Me.PistonPanel)
        Me.Controls.Add(Me.TurbineAlarms)
        Me.Name = "WizAlarms"
        Me.Title = "EDM Alarms"
        Me.Controls.SetChildIndex(Me.Picture, 0)
        Me.Controls.SetChildIndex(Me.TurbineAlarms, 0)
        Me.Controls.SetChildIndex(Me.PistonPanel, 0)
        Me.Controls.SetChildIndex(Me.LowAmps, 0)
        Me.Controls.SetChildIndex(Me.RichTextBox1, 0)
        Me.Controls.SetChildIndex(Me.lblAmps, 0)
        Me.Controls.SetChildIndex(Me.lblOilP, 0)
        Me.Controls.SetChildIndex(Me.lblOilT, 0)
        Me.Controls.SetChildIndex(Me.lblFP, 0)
        Me.Controls.SetChildIndex(Me.lblFuelRem, 0)
        Me.Controls.SetChildIndex(Me.lblLowEnd, 0)
        Me.Controls.SetChildIndex(Me.lblVolts, 0)
        Me.Controls.SetChildIndex(Me.HiAmps, 0)
        Me.Controls.SetChildIndex(Me.HiBatt, 0)
        Me.Controls.SetChildIndex(Me.HiEnd, 0)
        Me.Controls.SetChildIndex(Me.LowBatt, 0)
        Me.Controls.SetChildIndex(Me.LowEnd, 0)
        Me.Controls.SetChildIndex(Me.LowRem, 0)
        Me.Controls.SetChildIndex(Me.LowFP, 0)
        Me.Controls.SetChildIndex(Me.HiRem, 0)
        Me.Controls.SetChildIndex(Me.HiFP, 0)
        Me.Controls.SetChildIndex(Me.AmpsUnits, 0)
        Me.Controls.SetChildIndex(Me.OilPUnits, 0)
        Me.Controls.SetChildIndex(Me.OilTUnits, 0)
        Me.Controls.SetChildIndex(Me.FFUnits, 0)
        Me.Controls.SetChildIndex(Me.RemUnits, 0)
        Me.Controls.SetChildIndex(Me.EndUnits, 0)
        Me.Controls.SetChildIndex(Me.VoltsUnits, 0)
        Me.Controls.SetChildIndex(Me.lblFF, 0)
        Me.Controls.SetChildIndex(Me.LowFF, 0)
        Me.Controls.SetChildIndex(Me.FPUnits, 0)
        Me.Controls.SetChildIndex(Me.LowOilT, 0)
        Me.Controls.SetChildIndex(Me.HiFF, 0)
        Me.Controls.SetChildIndex(Me.HiOilT, 0)
        Me.Controls.SetChildIndex(Me.HiOilP, 0)
        Me.Controls.SetChildIndex(Me.LowOilP, 0)
        Me.Controls.SetChildIndex(Me.lblTitle, 0)
        Me.Controls.SetChildIndex(Me.Label15, 0)
        Me.Controls.SetChildIndex(Me.Label14, 0)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TurbineAlarms.ResumeLayout(False)
        Me.TurbineAlarms.PerformLayout()
        Me.PistonPanel.ResumeLayout(False)
        Me.PistonPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
