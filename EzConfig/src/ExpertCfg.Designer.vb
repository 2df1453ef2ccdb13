Partial Class ExpertCfg
    Inherits WizardPanel.FullPanel

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PistonPanel = New System.Windows.Forms.Panel()
        Me.cbTIT1 = New System.Windows.Forms.CheckBox()
        Me.cbIAT = New System.Windows.Forms.CheckBox()
        Me.cbCDT = New System.Windows.Forms.CheckBox()
        Me.cbCRB = New System.Windows.Forms.CheckBox()
        Me.cbCHT9 = New System.Windows.Forms.CheckBox()
        Me.cbCHT8 = New System.Windows.Forms.CheckBox()
        Me.cbCHT7 = New System.Windows.Forms.CheckBox()
        Me.cbEGT9 = New System.Windows.Forms.CheckBox()
        Me.cbEGT8 = New System.Windows.Forms.CheckBox()
        Me.cbEGT7 = New System.Windows.Forms.CheckBox()
        Me.cbTIT2 = New System.Windows.Forms.CheckBox()
        Me.cbEGT6 = New System.Windows.Forms.CheckBox()
        Me.cbEGT5 = New System.Windows.Forms.CheckBox()
        Me.cbEGT4 = New System.Windows.Forms.CheckBox()
        Me.cbEGT3 = New System.Windows.Forms.CheckBox()
        Me.cbEGT2 = New System.Windows.Forms.CheckBox()
        Me.cbEGT1 = New System.Windows.Forms.CheckBox()
        Me.cbCHT6 = New System.Windows.Forms.CheckBox()
        Me.cbCHT5 = New System.Windows.Forms.CheckBox()
        Me.cbCHT4 = New System.Windows.Forms.CheckBox()
        Me.cbCHT3 = New System.Windows.Forms.CheckBox()
        Me.cbCHT2 = New System.Windows.Forms.CheckBox()
        Me.cbCHT1 = New System.Windows.Forms.CheckBox()
        Me.cbFP5 = New System.Windows.Forms.CheckBox()
        Me.cbFP4 = New System.Windows.Forms.CheckBox()
        Me.cbFP3 = New System.Windows.Forms.CheckBox()
        Me.cbFP2 = New System.Windows.Forms.CheckBox()
        Me.cbFP1 = New System.Windows.Forms.CheckBox()
        Me.TurbinePanel = New System.Windows.Forms.Panel()
        Me.cbTorquePSI = New System.Windows.Forms.CheckBox()
        Me.cbTorque = New System.Windows.Forms.CheckBox()
        Me.cbITT = New System.Windows.Forms.CheckBox()
        Me.cbN2 = New System.Windows.Forms.CheckBox()
        Me.cbN1 = New System.Windows.Forms.CheckBox()
        Me.cbFuelFlow = New System.Windows.Forms.CheckBox()
        Me.cbOilT = New System.Windows.Forms.CheckBox()
        Me.cbRPM = New System.Windows.Forms.CheckBox()
        Me.cbOilP = New System.Windows.Forms.CheckBox()
        Me.cbMAP = New System.Windows.Forms.CheckBox()
        Me.cbVolts2 = New System.Windows.Forms.CheckBox()
        Me.cbAmps2 = New System.Windows.Forms.CheckBox()
        Me.cbVolts1 = New System.Windows.Forms.CheckBox()
        Me.cbAmps1 = New System.Windows.Forms.CheckBox()
        Me.cbDifF = New System.Windows.Forms.CheckBox()
        Me.TurboPanel = New System.Windows.Forms.Panel()
        Me.cbDiesel = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DisplayProtocol = New System.Windows.Forms.TextBox()
        Me.cboGpsType = New System.Windows.Forms.ComboBox()
        Me.tbEDMType = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblGPSCode = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DatalogRate = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gbMPG = New System.Windows.Forms.GroupBox()
        Me.rbFlightMPG = New System.Windows.Forms.RadioButton()
        Me.rbTripMPG = New System.Windows.Forms.RadioButton()
        Me.gbEGTResolution = New System.Windows.Forms.GroupBox()
        Me.rbEgtIn1s = New System.Windows.Forms.RadioButton()
        Me.rbEgtIn10s = New System.Windows.Forms.RadioButton()
        Me.gbEngTemp = New System.Windows.Forms.GroupBox()
        Me.rbEGT_In_F = New System.Windows.Forms.RadioButton()
        Me.rbEGT_In_C = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbOatF = New System.Windows.Forms.RadioButton()
        Me.rbOatC = New System.Windows.Forms.RadioButton()
        Me.rbNo_OAT = New System.Windows.Forms.RadioButton()
        Me.gbScanRate = New System.Windows.Forms.GroupBox()
        Me.AutoscanRate = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FuelPanel = New System.Windows.Forms.Panel()
        Me.cboCarbFilter = New System.Windows.Forms.ComboBox()
        Me.cboFuelSystem = New System.Windows.Forms.ComboBox()
        Me.lbl = New System.Windows.Forms.Label()
        Me.lblCarbFlt = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.PistonPanel.SuspendLayout()
        Me.TurbinePanel.SuspendLayout()
        Me.TurboPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DatalogRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMPG.SuspendLayout()
        Me.gbEGTResolution.SuspendLayout()
        Me.gbEngTemp.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbScanRate.SuspendLayout()
        CType(Me.AutoscanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FuelPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PistonPanel)
        Me.GroupBox2.Controls.Add(Me.cbFP5)
        Me.GroupBox2.Controls.Add(Me.cbFP4)
        Me.GroupBox2.Controls.Add(Me.cbFP3)
        Me.GroupBox2.Controls.Add(Me.cbFP2)
        Me.GroupBox2.Controls.Add(Me.cbFP1)
        Me.GroupBox2.Controls.Add(Me.TurbinePanel)
        Me.GroupBox2.Controls.Add(Me.cbFuelFlow)
        Me.GroupBox2.Controls.Add(Me.cbOilT)
        Me.GroupBox2.Controls.Add(Me.cbRPM)
        Me.GroupBox2.Controls.Add(Me.cbOilP)
        Me.GroupBox2.Controls.Add(Me.cbMAP)
        Me.GroupBox2.Controls.Add(Me.cbVolts2)
        Me.GroupBox2.Controls.Add(Me.cbAmps2)
        Me.GroupBox2.Controls.Add(Me.cbVolts1)
        Me.GroupBox2.Controls.Add(Me.cbAmps1)
        Me.GroupBox2.Controls.Add(Me.cbDifF)
        Me.GroupBox2.Controls.Add(Me.TurboPanel)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 296)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Engine Data Collection"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "Select Installed Data Collection Probes & Sensors Here")
        '
        'PistonPanel
        '
        Me.PistonPanel.Controls.Add(Me.cbTIT1)
        Me.PistonPanel.Controls.Add(Me.cbIAT)
        Me.PistonPanel.Controls.Add(Me.cbCDT)
        Me.PistonPanel.Controls.Add(Me.cbCRB)
        Me.PistonPanel.Controls.Add(Me.cbCHT9)
        Me.PistonPanel.Controls.Add(Me.cbCHT8)
        Me.PistonPanel.Controls.Add(Me.cbCHT7)
        Me.PistonPanel.Controls.Add(Me.cbEGT9)
        Me.PistonPanel.Controls.Add(Me.cbEGT8)
        Me.PistonPanel.Controls.Add(Me.cbEGT7)
        Me.PistonPanel.Controls.Add(Me.cbTIT2)
        Me.PistonPanel.Controls.Add(Me.cbEGT6)
        Me.PistonPanel.Controls.Add(Me.cbEGT5)
        Me.PistonPanel.Controls.Add(Me.cbEGT4)
        Me.PistonPanel.Controls.Add(Me.cbEGT3)
        Me.PistonPanel.Controls.Add(Me.cbEGT2)
        Me.PistonPanel.Controls.Add(Me.cbEGT1)
        Me.PistonPanel.Controls.Add(Me.cbCHT6)
        Me.PistonPanel.Controls.Add(Me.cbCHT5)
        Me.PistonPanel.Controls.Add(Me.cbCHT4)
        Me.PistonPanel.Controls.Add(Me.cbCHT3)
        Me.PistonPanel.Controls.Add(Me.cbCHT2)
        Me.PistonPanel.Controls.Add(Me.cbCHT1)
        Me.PistonPanel.Location = New System.Drawing.Point(8, 16)
        Me.PistonPanel.Name = "PistonPanel"
        Me.PistonPanel.Size = New System.Drawing.Size(112, 272)
        Me.PistonPanel.TabIndex = 40
        '
        'cbTIT1
        '
        Me.cbTIT1.Location = New System.Drawing.Point(0, 240)
        Me.cbTIT1.Name = "cbTIT1"
        Me.cbTIT1.Size = New System.Drawing.Size(72, 16)
        Me.cbTIT1.TabIndex = 42
        Me.cbTIT1.Text = "TIT 1"
        Me.ToolTip1.SetToolTip(Me.cbTIT1, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbIAT
        '
        Me.cbIAT.Location = New System.Drawing.Point(0, 224)
        Me.cbIAT.Name = "cbIAT"
        Me.cbIAT.Size = New System.Drawing.Size(72, 16)
        Me.cbIAT.TabIndex = 40
        Me.cbIAT.Text = "IAT"
        Me.ToolTip1.SetToolTip(Me.cbIAT, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbCDT
        '
        Me.cbCDT.Location = New System.Drawing.Point(0, 208)
        Me.cbCDT.Name = "cbCDT"
        Me.cbCDT.Size = New System.Drawing.Size(72, 16)
        Me.cbCDT.TabIndex = 44
        Me.cbCDT.Text = "CDT"
        Me.ToolTip1.SetToolTip(Me.cbCDT, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbCRB
        '
        Me.cbCRB.Location = New System.Drawing.Point(0, 189)
        Me.cbCRB.Name = "cbCRB"
        Me.cbCRB.Size = New System.Drawing.Size(104, 24)
        Me.cbCRB.TabIndex = 0
        Me.cbCRB.Text = "CRB"
        '
        'cbCHT9
        '
        Me.cbCHT9.Location = New System.Drawing.Point(56, 128)
        Me.cbCHT9.Name = "cbCHT9"
        Me.cbCHT9.Size = New System.Drawing.Size(70, 16)
        Me.cbCHT9.TabIndex = 50
        Me.cbCHT9.Text = "CHT 9"
        Me.ToolTip1.SetToolTip(Me.cbCHT9, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbCHT8
        '
        Me.cbCHT8.Location = New System.Drawing.Point(56, 112)
        Me.cbCHT8.Name = "cbCHT8"
        Me.cbCHT8.Size = New System.Drawing.Size(70, 16)
        Me.cbCHT8.TabIndex = 49
        Me.cbCHT8.Text = "CHT 8"
        Me.ToolTip1.SetToolTip(Me.cbCHT8, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbCHT7
        '
        Me.cbCHT7.Location = New System.Drawing.Point(56, 96)
        Me.cbCHT7.Name = "cbCHT7"
        Me.cbCHT7.Size = New System.Drawing.Size(70, 16)
        Me.cbCHT7.TabIndex = 48
        Me.cbCHT7.Text = "CHT 7"
        Me.ToolTip1.SetToolTip(Me.cbCHT7, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT9
        '
        Me.cbEGT9.Location = New System.Drawing.Point(56, 32)
        Me.cbEGT9.Name = "cbEGT9"
        Me.cbEGT9.Size = New System.Drawing.Size(70, 16)
        Me.cbEGT9.TabIndex = 47
        Me.cbEGT9.Text = "EGT 9"
        Me.ToolTip1.SetToolTip(Me.cbEGT9, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT8
        '
        Me.cbEGT8.Location = New System.Drawing.Point(56, 16)
        Me.cbEGT8.Name = "cbEGT8"
        Me.cbEGT8.Size = New System.Drawing.Size(70, 16)
        Me.cbEGT8.TabIndex = 46
        Me.cbEGT8.Text = "EGT 8"
        Me.ToolTip1.SetToolTip(Me.cbEGT8, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT7
        '
        Me.cbEGT7.Location = New System.Drawing.Point(56, 0)
        Me.cbEGT7.Name = "cbEGT7"
        Me.cbEGT7.Size = New System.Drawing.Size(70, 16)
        Me.cbEGT7.TabIndex = 45
        Me.cbEGT7.Text = "EGT 7"
        Me.ToolTip1.SetToolTip(Me.cbEGT7, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbTIT2
        '
        Me.cbTIT2.Location = New System.Drawing.Point(0, 256)
        Me.cbTIT2.Name = "cbTIT2"
        Me.cbTIT2.Size = New System.Drawing.Size(72, 16)
        Me.cbTIT2.TabIndex = 43
        Me.cbTIT2.Text = "TIT 2"
        Me.ToolTip1.SetToolTip(Me.cbTIT2, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT6
        '
        Me.cbEGT6.Location = New System.Drawing.Point(0, 80)
        Me.cbEGT6.Name = "cbEGT6"
        Me.cbEGT6.Size = New System.Drawing.Size(61, 16)
        Me.cbEGT6.TabIndex = 39
        Me.cbEGT6.Text = "EGT 6"
        Me.ToolTip1.SetToolTip(Me.cbEGT6, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT5
        '
        Me.cbEGT5.Location = New System.Drawing.Point(0, 64)
        Me.cbEGT5.Name = "cbEGT5"
        Me.cbEGT5.Size = New System.Drawing.Size(61, 16)
        Me.cbEGT5.TabIndex = 38
        Me.cbEGT5.Text = "EGT 5"
        Me.ToolTip1.SetToolTip(Me.cbEGT5, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT4
        '
        Me.cbEGT4.Location = New System.Drawing.Point(0, 48)
        Me.cbEGT4.Name = "cbEGT4"
        Me.cbEGT4.Size = New System.Drawing.Size(61, 16)
        Me.cbEGT4.TabIndex = 37
        Me.cbEGT4.Text = "EGT 4"
        Me.ToolTip1.SetToolTip(Me.cbEGT4, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT3
        '
        Me.cbEGT3.Location = New System.Drawing.Point(0, 32)
        Me.cbEGT3.Name = "cbEGT3"
        Me.cbEGT3.Size = New System.Drawing.Size(61, 16)
        Me.cbEGT3.TabIndex = 36
        Me.cbEGT3.Text = "EGT 3"
        Me.ToolTip1.SetToolTip(Me.cbEGT3, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT2
        '
        Me.cbEGT2.Location = New System.Drawing.Point(0, 16)
        Me.cbEGT2.Name = "cbEGT2"
        Me.cbEGT2.Size = New System.Drawing.Size(61, 16)
        Me.cbEGT2.TabIndex = 35
        Me.cbEGT2.Text = "EGT 2"
        Me.ToolTip1.SetToolTip(Me.cbEGT2, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbEGT1
        '
        Me.cbEGT1.Location = New System.Drawing.Point(0, 0)
        Me.cbEGT1.Name = "cbEGT1"
        Me.cbEGT1.Size = New System.Drawing.Size(61, 16)
        Me.cbEGT1.TabIndex = 34
        Me.cbEGT1.Text = "EGT 1"
        Me.ToolTip1.SetToolTip(Me.cbEGT1, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbCHT6
        '
        Me.cbCHT6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cbCHT6.Location = New System.Drawing.Point(0, 176)
        Me.cbCHT6.Name = "cbCHT6"
        Me.cbCHT6.Size = New System.Drawing.Size(61, 16)
        Me.cbCHT6.TabIndex = 33
        Me.cbCHT6.Text = "CHT 6"
        Me.ToolTip1.SetToolTip(Me.cbCHT6, "Select Installed Data Collection Probes & Sensors Here")
        Me.cbCHT6.UseVisualStyleBackColor = False
        '
        'cbCHT5
        '
        Me.cbCHT5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cbCHT5.Location = New System.Drawing.Point(0, 160)
        Me.cbCHT5.Name = "cbCHT5"
        Me.cbCHT5.Size = New System.Drawing.Size(61, 16)
        Me.cbCHT5.TabIndex = 32
        Me.cbCHT5.Text = "CHT 5"
        Me.ToolTip1.SetToolTip(Me.cbCHT5, "Select Installed Data Collection Probes & Sensors Here")
        Me.cbCHT5.UseVisualStyleBackColor = False
        '
        'cbCHT4
        '
        Me.cbCHT4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cbCHT4.Location = New System.Drawing.Point(0, 144)
        Me.cbCHT4.Name = "cbCHT4"
        Me.cbCHT4.Size = New System.Drawing.Size(61, 16)
        Me.cbCHT4.TabIndex = 31
        Me.cbCHT4.Text = "CHT 4"
        Me.ToolTip1.SetToolTip(Me.cbCHT4, "Select Installed Data Collection Probes & Sensors Here")
        Me.cbCHT4.UseVisualStyleBackColor = False
        '
        'cbCHT3
        '
        Me.cbCHT3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cbCHT3.Location = New System.Drawing.Point(0, 128)
        Me.cbCHT3.Name = "cbCHT3"
        Me.cbCHT3.Size = New System.Drawing.Size(61, 16)
        Me.cbCHT3.TabIndex = 30
        Me.cbCHT3.Text = "CHT 3"
        Me.ToolTip1.SetToolTip(Me.cbCHT3, "Select Installed Data Collection Probes & Sensors Here")
        Me.cbCHT3.UseVisualStyleBackColor = False
        '
        'cbCHT2
        '
        Me.cbCHT2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cbCHT2.Location = New System.Drawing.Point(0, 112)
        Me.cbCHT2.Name = "cbCHT2"
        Me.cbCHT2.Size = New System.Drawing.Size(61, 16)
        Me.cbCHT2.TabIndex = 29
        Me.cbCHT2.Text = "CHT 2"
        Me.ToolTip1.SetToolTip(Me.cbCHT2, "Select Installed Data Collection Probes & Sensors Here")
        Me.cbCHT2.UseVisualStyleBackColor = False
        '
        'cbCHT1
        '
        Me.cbCHT1.Location = New System.Drawing.Point(0, 96)
        Me.cbCHT1.Name = "cbCHT1"
        Me.cbCHT1.Size = New System.Drawing.Size(61, 16)
        Me.cbCHT1.TabIndex = 28
        Me.cbCHT1.Text = "CHT 1"
        Me.ToolTip1.SetToolTip(Me.cbCHT1, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbFP5
        '
        Me.cbFP5.Location = New System.Drawing.Point(120, 256)
        Me.cbFP5.Name = "cbFP5"
        Me.cbFP5.Size = New System.Drawing.Size(80, 16)
        Me.cbFP5.TabIndex = 56
        Me.cbFP5.Text = "FP-5"
        Me.ToolTip1.SetToolTip(Me.cbFP5, "4 wire 200 PSI sensor")
        '
        'cbFP4
        '
        Me.cbFP4.Location = New System.Drawing.Point(120, 240)
        Me.cbFP4.Name = "cbFP4"
        Me.cbFP4.Size = New System.Drawing.Size(80, 16)
        Me.cbFP4.TabIndex = 55
        Me.cbFP4.Text = "FP-4"
        Me.ToolTip1.SetToolTip(Me.cbFP4, "4 wire 100 PSI sensor")
        '
        'cbFP3
        '
        Me.cbFP3.Location = New System.Drawing.Point(120, 224)
        Me.cbFP3.Name = "cbFP3"
        Me.cbFP3.Size = New System.Drawing.Size(80, 16)
        Me.cbFP3.TabIndex = 54
        Me.cbFP3.Text = "FP-3"
        Me.ToolTip1.SetToolTip(Me.cbFP3, "2 wire 150 PSI sensor")
        '
        'cbFP2
        '
        Me.cbFP2.Location = New System.Drawing.Point(120, 208)
        Me.cbFP2.Name = "cbFP2"
        Me.cbFP2.Size = New System.Drawing.Size(80, 16)
        Me.cbFP2.TabIndex = 53
        Me.cbFP2.Text = "FP-2"
        Me.ToolTip1.SetToolTip(Me.cbFP2, "4 wire 40 PSI sensor")
        '
        'cbFP1
        '
        Me.cbFP1.Location = New System.Drawing.Point(120, 192)
        Me.cbFP1.Name = "cbFP1"
        Me.cbFP1.Size = New System.Drawing.Size(80, 16)
        Me.cbFP1.TabIndex = 52
        Me.cbFP1.Text = "FP-1"
        Me.ToolTip1.SetToolTip(Me.cbFP1, "2 wire 40 PSI sensor")
        '
        'TurbinePanel
        '
        Me.TurbinePanel.Controls.Add(Me.cbTorquePSI)
        Me.TurbinePanel.Controls.Add(Me.cbTorque)
        Me.TurbinePanel.Controls.Add(Me.cbITT)
        Me.TurbinePanel.Controls.Add(Me.cbN2)
        Me.TurbinePanel.Controls.Add(Me.cbN1)
        Me.TurbinePanel.Location = New System.Drawing.Point(3, 16)
        Me.TurbinePanel.Name = "TurbinePanel"
        Me.TurbinePanel.Size = New System.Drawing.Size(104, 120)
        Me.TurbinePanel.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.TurbinePanel, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbTorquePSI
        '
        Me.cbTorquePSI.Location = New System.Drawing.Point(5, 80)
        Me.cbTorquePSI.Name = "cbTorquePSI"
        Me.cbTorquePSI.Size = New System.Drawing.Size(96, 16)
        Me.cbTorquePSI.TabIndex = 42
        Me.cbTorquePSI.Text = "Torque in PSI"
        Me.ToolTip1.SetToolTip(Me.cbTorquePSI, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbTorque
        '
        Me.cbTorque.Location = New System.Drawing.Point(5, 16)
        Me.cbTorque.Name = "cbTorque"
        Me.cbTorque.Size = New System.Drawing.Size(72, 16)
        Me.cbTorque.TabIndex = 41
        Me.cbTorque.Text = "Torque"
        Me.ToolTip1.SetToolTip(Me.cbTorque, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbITT
        '
        Me.cbITT.Location = New System.Drawing.Point(5, 0)
        Me.cbITT.Name = "cbITT"
        Me.cbITT.Size = New System.Drawing.Size(72, 16)
        Me.cbITT.TabIndex = 40
        Me.cbITT.Text = "ITT"
        Me.ToolTip1.SetToolTip(Me.cbITT, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbN2
        '
        Me.cbN2.Location = New System.Drawing.Point(5, 48)
        Me.cbN2.Name = "cbN2"
        Me.cbN2.Size = New System.Drawing.Size(72, 16)
        Me.cbN2.TabIndex = 39
        Me.cbN2.Text = "Np Prop"
        Me.ToolTip1.SetToolTip(Me.cbN2, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbN1
        '
        Me.cbN1.Location = New System.Drawing.Point(5, 32)
        Me.cbN1.Name = "cbN1"
        Me.cbN1.Size = New System.Drawing.Size(72, 16)
        Me.cbN1.TabIndex = 38
        Me.cbN1.Text = "Ng"
        Me.ToolTip1.SetToolTip(Me.cbN1, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbFuelFlow
        '
        Me.cbFuelFlow.Location = New System.Drawing.Point(120, 80)
        Me.cbFuelFlow.Name = "cbFuelFlow"
        Me.cbFuelFlow.Size = New System.Drawing.Size(96, 16)
        Me.cbFuelFlow.TabIndex = 33
        Me.cbFuelFlow.Text = "Fuel Flow"
        Me.ToolTip1.SetToolTip(Me.cbFuelFlow, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbOilT
        '
        Me.cbOilT.Location = New System.Drawing.Point(120, 48)
        Me.cbOilT.Name = "cbOilT"
        Me.cbOilT.Size = New System.Drawing.Size(96, 16)
        Me.cbOilT.TabIndex = 31
        Me.cbOilT.Text = "OIL Temp"
        Me.ToolTip1.SetToolTip(Me.cbOilT, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbRPM
        '
        Me.cbRPM.Location = New System.Drawing.Point(120, 16)
        Me.cbRPM.Name = "cbRPM"
        Me.cbRPM.Size = New System.Drawing.Size(72, 16)
        Me.cbRPM.TabIndex = 30
        Me.cbRPM.Text = "RPM"
        Me.ToolTip1.SetToolTip(Me.cbRPM, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbOilP
        '
        Me.cbOilP.Location = New System.Drawing.Point(120, 64)
        Me.cbOilP.Name = "cbOilP"
        Me.cbOilP.Size = New System.Drawing.Size(96, 16)
        Me.cbOilP.TabIndex = 29
        Me.cbOilP.Text = "OIL Pressure"
        Me.ToolTip1.SetToolTip(Me.cbOilP, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbMAP
        '
        Me.cbMAP.Location = New System.Drawing.Point(120, 32)
        Me.cbMAP.Name = "cbMAP"
        Me.cbMAP.Size = New System.Drawing.Size(72, 16)
        Me.cbMAP.TabIndex = 28
        Me.cbMAP.Text = "MAP"
        Me.ToolTip1.SetToolTip(Me.cbMAP, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbVolts2
        '
        Me.cbVolts2.Location = New System.Drawing.Point(120, 176)
        Me.cbVolts2.Name = "cbVolts2"
        Me.cbVolts2.Size = New System.Drawing.Size(72, 16)
        Me.cbVolts2.TabIndex = 22
        Me.cbVolts2.Text = "Volts 2"
        Me.ToolTip1.SetToolTip(Me.cbVolts2, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbAmps2
        '
        Me.cbAmps2.Location = New System.Drawing.Point(120, 144)
        Me.cbAmps2.Name = "cbAmps2"
        Me.cbAmps2.Size = New System.Drawing.Size(72, 16)
        Me.cbAmps2.TabIndex = 21
        Me.cbAmps2.Text = "Amps 2"
        Me.ToolTip1.SetToolTip(Me.cbAmps2, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbVolts1
        '
        Me.cbVolts1.Location = New System.Drawing.Point(120, 160)
        Me.cbVolts1.Name = "cbVolts1"
        Me.cbVolts1.Size = New System.Drawing.Size(72, 16)
        Me.cbVolts1.TabIndex = 20
        Me.cbVolts1.Text = "Volts 1"
        Me.ToolTip1.SetToolTip(Me.cbVolts1, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbAmps1
        '
        Me.cbAmps1.Location = New System.Drawing.Point(120, 128)
        Me.cbAmps1.Name = "cbAmps1"
        Me.cbAmps1.Size = New System.Drawing.Size(72, 16)
        Me.cbAmps1.TabIndex = 19
        Me.cbAmps1.Text = "Amps 1"
        Me.ToolTip1.SetToolTip(Me.cbAmps1, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbDifF
        '
        Me.cbDifF.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cbDifF.Location = New System.Drawing.Point(120, 96)
        Me.cbDifF.Name = "cbDifF"
        Me.cbDifF.Size = New System.Drawing.Size(96, 32)
        Me.cbDifF.TabIndex = 38
        Me.cbDifF.Text = "Differential Fuel Flow"
        Me.ToolTip1.SetToolTip(Me.cbDifF, "Select Installed Data Collection Probes & Sensors Here")
        Me.cbDifF.UseVisualStyleBackColor = False
        '
        'TurboPanel
        '
        Me.TurboPanel.Controls.Add(Me.cbDiesel)
        Me.TurboPanel.Location = New System.Drawing.Point(112, 272)
        Me.TurboPanel.Name = "TurboPanel"
        Me.TurboPanel.Size = New System.Drawing.Size(88, 16)
        Me.TurboPanel.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.TurboPanel, "Select Installed Data Collection Probes & Sensors Here")
        '
        'cbDiesel
        '
        Me.cbDiesel.Enabled = False
        Me.cbDiesel.Location = New System.Drawing.Point(8, 0)
        Me.cbDiesel.Name = "cbDiesel"
        Me.cbDiesel.Size = New System.Drawing.Size(72, 16)
        Me.cbDiesel.TabIndex = 46
        Me.cbDiesel.Text = "Diesel"
        Me.ToolTip1.SetToolTip(Me.cbDiesel, "Select Installed Data Collection Probes & Sensors Here")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DisplayProtocol)
        Me.GroupBox1.Controls.Add(Me.cboGpsType)
        Me.GroupBox1.Controls.Add(Me.tbEDMType)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblGPSCode)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.gbMPG)
        Me.GroupBox1.Controls.Add(Me.gbEGTResolution)
        Me.GroupBox1.Controls.Add(Me.gbEngTemp)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.gbScanRate)
        Me.GroupBox1.Controls.Add(Me.FuelPanel)
        Me.GroupBox1.Location = New System.Drawing.Point(224, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 272)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Miscellaneous Options"
        '
        'DisplayProtocol
        '
        Me.DisplayProtocol.BackColor = System.Drawing.Color.AliceBlue
        Me.DisplayProtocol.Location = New System.Drawing.Point(120, 36)
        Me.DisplayProtocol.Name = "DisplayProtocol"
        Me.DisplayProtocol.Size = New System.Drawing.Size(184, 20)
        Me.DisplayProtocol.TabIndex = 51
        '
        'cboGpsType
        '
        Me.cboGpsType.Items.AddRange(New Object() {"0. No fuel data output", "1. Garmin (Miniflow format)", "2. Allied Signal (B) - Waypoint", "3. Arnav/El fuel data", "4. Allied Signal (C)", "5. ---------- Not Used -----------", "6. Garmin 430/530 - Waypoint"})
        Me.cboGpsType.Location = New System.Drawing.Point(120, 98)
        Me.cboGpsType.Name = "cboGpsType"
        Me.cboGpsType.Size = New System.Drawing.Size(184, 21)
        Me.cboGpsType.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.cboGpsType, "GPS Comm Format - 0 to 6")
        '
        'tbEDMType
        '
        Me.tbEDMType.BackColor = System.Drawing.Color.AliceBlue
        Me.tbEDMType.Location = New System.Drawing.Point(120, 16)
        Me.tbEDMType.Name = "tbEDMType"
        Me.tbEDMType.Size = New System.Drawing.Size(184, 20)
        Me.tbEDMType.TabIndex = 50
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Instrument Type:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Display Protocol:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGPSCode
        '
        Me.lblGPSCode.Location = New System.Drawing.Point(16, 100)
        Me.lblGPSCode.Name = "lblGPSCode"
        Me.lblGPSCode.Size = New System.Drawing.Size(100, 16)
        Me.lblGPSCode.TabIndex = 45
        Me.lblGPSCode.Text = "GPS Fuel Data:"
        Me.lblGPSCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DatalogRate)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 175)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(144, 48)
        Me.GroupBox7.TabIndex = 41
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Datalog Rate"
        Me.ToolTip1.SetToolTip(Me.GroupBox7, "Select Data Logging Rate")
        '
        'DatalogRate
        '
        Me.DatalogRate.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.DatalogRate.Location = New System.Drawing.Point(16, 18)
        Me.DatalogRate.Maximum = New Decimal(New Integer() {510, 0, 0, 0})
        Me.DatalogRate.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.DatalogRate.Name = "DatalogRate"
        Me.DatalogRate.Size = New System.Drawing.Size(48, 20)
        Me.DatalogRate.TabIndex = 50
        Me.DatalogRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.DatalogRate, "Select Data Logging Rate")
        Me.DatalogRate.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(72, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 11)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "seconds"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label2, "Select Data Logging Rate")
        '
        'gbMPG
        '
        Me.gbMPG.Controls.Add(Me.rbFlightMPG)
        Me.gbMPG.Controls.Add(Me.rbTripMPG)
        Me.gbMPG.Location = New System.Drawing.Point(176, 224)
        Me.gbMPG.Name = "gbMPG"
        Me.gbMPG.Size = New System.Drawing.Size(128, 48)
        Me.gbMPG.TabIndex = 40
        Me.gbMPG.TabStop = False
        Me.gbMPG.Text = "Fuel Used Totals"
        Me.ToolTip1.SetToolTip(Me.gbMPG, "Select MPG Calculation Mode")
        '
        'rbFlightMPG
        '
        Me.rbFlightMPG.Checked = True
        Me.rbFlightMPG.Location = New System.Drawing.Point(56, 16)
        Me.rbFlightMPG.Name = "rbFlightMPG"
        Me.rbFlightMPG.Size = New System.Drawing.Size(56, 24)
        Me.rbFlightMPG.TabIndex = 5
        Me.rbFlightMPG.TabStop = True
        Me.rbFlightMPG.Text = "Flight"
        Me.rbFlightMPG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rbFlightMPG, "Select MPG Calculation Mode")
        '
        'rbTripMPG
        '
        Me.rbTripMPG.Location = New System.Drawing.Point(8, 16)
        Me.rbTripMPG.Name = "rbTripMPG"
        Me.rbTripMPG.Size = New System.Drawing.Size(48, 24)
        Me.rbTripMPG.TabIndex = 4
        Me.rbTripMPG.Text = "Trip"
        Me.ToolTip1.SetToolTip(Me.rbTripMPG, "Select MPG Calculation Mode")
        '
        'gbEGTResolution
        '
        Me.gbEGTResolution.Controls.Add(Me.rbEgtIn1s)
        Me.gbEGTResolution.Controls.Add(Me.rbEgtIn10s)
        Me.gbEGTResolution.Location = New System.Drawing.Point(176, 128)
        Me.gbEGTResolution.Name = "gbEGTResolution"
        Me.gbEGTResolution.Size = New System.Drawing.Size(128, 48)
        Me.gbEGTResolution.TabIndex = 36
        Me.gbEGTResolution.TabStop = False
        Me.gbEGTResolution.Text = "EGT Resolution"
        Me.ToolTip1.SetToolTip(Me.gbEGTResolution, "Select EGT Temperature Units")
        '
        'rbEgtIn1s
        '
        Me.rbEgtIn1s.Location = New System.Drawing.Point(72, 16)
        Me.rbEgtIn1s.Name = "rbEgtIn1s"
        Me.rbEgtIn1s.Size = New System.Drawing.Size(40, 24)
        Me.rbEgtIn1s.TabIndex = 5
        Me.rbEgtIn1s.Text = "1's"
        Me.ToolTip1.SetToolTip(Me.rbEgtIn1s, "Select EGT Temperature Units")
        '
        'rbEgtIn10s
        '
        Me.rbEgtIn10s.Checked = True
        Me.rbEgtIn10s.Location = New System.Drawing.Point(16, 16)
        Me.rbEgtIn10s.Name = "rbEgtIn10s"
        Me.rbEgtIn10s.Size = New System.Drawing.Size(48, 24)
        Me.rbEgtIn10s.TabIndex = 4
        Me.rbEgtIn10s.TabStop = True
        Me.rbEgtIn10s.Text = "10's"
        Me.ToolTip1.SetToolTip(Me.rbEgtIn10s, "Select EGT Temperature Units")
        '
        'gbEngTemp
        '
        Me.gbEngTemp.Controls.Add(Me.rbEGT_In_F)
        Me.gbEngTemp.Controls.Add(Me.rbEGT_In_C)
        Me.gbEngTemp.Location = New System.Drawing.Point(176, 176)
        Me.gbEngTemp.Name = "gbEngTemp"
        Me.gbEngTemp.Size = New System.Drawing.Size(128, 48)
        Me.gbEngTemp.TabIndex = 35
        Me.gbEngTemp.TabStop = False
        Me.gbEngTemp.Text = "Engine Temps"
        Me.ToolTip1.SetToolTip(Me.gbEngTemp, "Select Engine Temperature Preference")
        '
        'rbEGT_In_F
        '
        Me.rbEGT_In_F.Location = New System.Drawing.Point(72, 16)
        Me.rbEGT_In_F.Name = "rbEGT_In_F"
        Me.rbEGT_In_F.Size = New System.Drawing.Size(40, 24)
        Me.rbEGT_In_F.TabIndex = 5
        Me.rbEGT_In_F.Text = "°F"
        Me.ToolTip1.SetToolTip(Me.rbEGT_In_F, "Select Engine Temperature Preference")
        '
        'rbEGT_In_C
        '
        Me.rbEGT_In_C.Checked = True
        Me.rbEGT_In_C.Location = New System.Drawing.Point(32, 16)
        Me.rbEGT_In_C.Name = "rbEGT_In_C"
        Me.rbEGT_In_C.Size = New System.Drawing.Size(40, 24)
        Me.rbEGT_In_C.TabIndex = 4
        Me.rbEGT_In_C.TabStop = True
        Me.rbEGT_In_C.Text = "°C"
        Me.ToolTip1.SetToolTip(Me.rbEGT_In_C, "Select Engine Temperature Preference")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbOatF)
        Me.GroupBox3.Controls.Add(Me.rbOatC)
        Me.GroupBox3.Controls.Add(Me.rbNo_OAT)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 126)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(144, 48)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "OAT"
        Me.ToolTip1.SetToolTip(Me.GroupBox3, "Select OAT Display Preference")
        '
        'rbOatF
        '
        Me.rbOatF.Location = New System.Drawing.Point(96, 18)
        Me.rbOatF.Name = "rbOatF"
        Me.rbOatF.Size = New System.Drawing.Size(36, 22)
        Me.rbOatF.TabIndex = 3
        Me.rbOatF.Text = "°F"
        Me.ToolTip1.SetToolTip(Me.rbOatF, "Select OAT Display Preference")
        '
        'rbOatC
        '
        Me.rbOatC.Checked = True
        Me.rbOatC.Location = New System.Drawing.Point(56, 16)
        Me.rbOatC.Name = "rbOatC"
        Me.rbOatC.Size = New System.Drawing.Size(40, 24)
        Me.rbOatC.TabIndex = 2
        Me.rbOatC.TabStop = True
        Me.rbOatC.Text = "°C"
        Me.ToolTip1.SetToolTip(Me.rbOatC, "Select OAT Display Preference")
        '
        'rbNo_OAT
        '
        Me.rbNo_OAT.Location = New System.Drawing.Point(8, 16)
        Me.rbNo_OAT.Name = "rbNo_OAT"
        Me.rbNo_OAT.Size = New System.Drawing.Size(48, 24)
        Me.rbNo_OAT.TabIndex = 0
        Me.rbNo_OAT.Text = "N/A"
        Me.ToolTip1.SetToolTip(Me.rbNo_OAT, "Select OAT Display Preference")
        '
        'gbScanRate
        '
        Me.gbScanRate.Controls.Add(Me.AutoscanRate)
        Me.gbScanRate.Controls.Add(Me.Label1)
        Me.gbScanRate.Location = New System.Drawing.Point(8, 224)
        Me.gbScanRate.Name = "gbScanRate"
        Me.gbScanRate.Size = New System.Drawing.Size(144, 48)
        Me.gbScanRate.TabIndex = 42
        Me.gbScanRate.TabStop = False
        Me.gbScanRate.Text = "Autoscan Rate"
        Me.ToolTip1.SetToolTip(Me.gbScanRate, "Select Data Autoscan Rate")
        '
        'AutoscanRate
        '
        Me.AutoscanRate.Location = New System.Drawing.Point(16, 18)
        Me.AutoscanRate.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.AutoscanRate.Name = "AutoscanRate"
        Me.AutoscanRate.Size = New System.Drawing.Size(48, 20)
        Me.AutoscanRate.TabIndex = 50
        Me.AutoscanRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.AutoscanRate, "Select Data Autoscan Rate")
        Me.AutoscanRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(72, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 11)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "seconds"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label1, "Select Data Autoscan Rate")
        '
        'FuelPanel
        '
        Me.FuelPanel.Controls.Add(Me.cboCarbFilter)
        Me.FuelPanel.Controls.Add(Me.cboFuelSystem)
        Me.FuelPanel.Controls.Add(Me.lbl)
        Me.FuelPanel.Controls.Add(Me.lblCarbFlt)
        Me.FuelPanel.Location = New System.Drawing.Point(5, 56)
        Me.FuelPanel.Name = "FuelPanel"
        Me.FuelPanel.Size = New System.Drawing.Size(298, 42)
        Me.FuelPanel.TabIndex = 52
        '
        'cboCarbFilter
        '
        Me.cboCarbFilter.Items.AddRange(New Object() {"1 - Low Response Filter", "2 - Med Response Filter", "3 - High Response Filter"})
        Me.cboCarbFilter.Location = New System.Drawing.Point(115, 21)
        Me.cboCarbFilter.Name = "cboCarbFilter"
        Me.cboCarbFilter.Size = New System.Drawing.Size(184, 21)
        Me.cboCarbFilter.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.cboCarbFilter, "Carburetor Response Filter")
        '
        'cboFuelSystem
        '
        Me.cboFuelSystem.Items.AddRange(New Object() {"Carbureted", "Fuel Injected"})
        Me.cboFuelSystem.Location = New System.Drawing.Point(115, 0)
        Me.cboFuelSystem.Name = "cboFuelSystem"
        Me.cboFuelSystem.Size = New System.Drawing.Size(184, 21)
        Me.cboFuelSystem.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.cboFuelSystem, "Fuel System Type")
        '
        'lbl
        '
        Me.lbl.Location = New System.Drawing.Point(4, 2)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(104, 16)
        Me.lbl.TabIndex = 51
        Me.lbl.Text = "Fuel System:"
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCarbFlt
        '
        Me.lblCarbFlt.Location = New System.Drawing.Point(4, 23)
        Me.lblCarbFlt.Name = "lblCarbFlt"
        Me.lblCarbFlt.Size = New System.Drawing.Size(104, 16)
        Me.lblCarbFlt.TabIndex = 50
        Me.lblCarbFlt.Text = "Carb Filter:"
        Me.lblCarbFlt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(288, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(204, 24)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Probes && Options"
        '
        'ExpertCfg
        '
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ExpertCfg"
        Me.Controls.SetChildIndex(Me.lblTitle, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.GroupBox2.ResumeLayout(False)
        Me.PistonPanel.ResumeLayout(False)
        Me.TurbinePanel.ResumeLayout(False)
        Me.TurboPanel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.DatalogRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMPG.ResumeLayout(False)
        Me.gbEGTResolution.ResumeLayout(False)
        Me.gbEngTemp.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.gbScanRate.ResumeLayout(False)
        CType(Me.AutoscanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FuelPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbFuelFlow As System.Windows.Forms.CheckBox
    Friend WithEvents cbOilT As System.Windows.Forms.CheckBox
    Friend WithEvents cbRPM As System.Windows.Forms.CheckBox
    Friend WithEvents cbOilP As System.Windows.Forms.CheckBox
    Friend WithEvents cbMAP As System.Windows.Forms.CheckBox
    Friend WithEvents cbVolts2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbAmps2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbVolts1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbAmps1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbEGT_In_F As System.Windows.Forms.RadioButton
    Friend WithEvents rbEGT_In_C As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOatF As System.Windows.Forms.RadioButton
    Friend WithEvents rbOatC As System.Windows.Forms.RadioButton
    Friend WithEvents rbNo_OAT As System.Windows.Forms.RadioButton
    Friend WithEvents rbEgtIn1s As System.Windows.Forms.RadioButton
    Friend WithEvents rbEgtIn10s As System.Windows.Forms.RadioButton
    Friend WithEvents rbFlightMPG As System.Windows.Forms.RadioButton
    Friend WithEvents rbTripMPG As System.Windows.Forms.RadioButton
    Friend WithEvents cbDifF As System.Windows.Forms.CheckBox
    Friend WithEvents PistonPanel As System.Windows.Forms.Panel
    Friend WithEvents cbTIT2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbTIT1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbIAT As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbTorque As System.Windows.Forms.CheckBox
    Friend WithEvents cbITT As System.Windows.Forms.CheckBox
    Friend WithEvents cbN2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbN1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DatalogRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents AutoscanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboGpsType As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbCDT As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbEDMType As System.Windows.Forms.TextBox
    Friend WithEvents DisplayProtocol As System.Windows.Forms.TextBox
    Friend WithEvents gbMPG As System.Windows.Forms.GroupBox
    Friend WithEvents gbScanRate As System.Windows.Forms.GroupBox
    Friend WithEvents lblGPSCode As System.Windows.Forms.Label
    Friend WithEvents TurboPanel As System.Windows.Forms.Panel
    Friend WithEvents cbDiesel As System.Windows.Forms.CheckBox
    Friend WithEvents FuelPanel As System.Windows.Forms.Panel
    Friend WithEvents cboCarbFilter As System.Windows.Forms.ComboBox
    Friend WithEvents cboFuelSystem As System.Windows.Forms.ComboBox
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents lblCarbFlt As System.Windows.Forms.Label
    Friend WithEvents cbTorquePSI As System.Windows.Forms.CheckBox
    Friend WithEvents TurbinePanel As System.Windows.Forms.Panel
    Friend WithEvents gbEngTemp As System.Windows.Forms.GroupBox
    Friend WithEvents cbFP5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbFP4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbFP3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbFP2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbFP1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbEGT9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHT9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCRB As System.Windows.Forms.CheckBox
    Friend WithEvents gbEGTResolution As System.Windows.Forms.GroupBox

End Class
