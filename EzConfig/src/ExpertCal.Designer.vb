<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExpertCal
    Inherits WizardPanel.FullPanel

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDspVer As System.Windows.Forms.Label
    Friend WithEvents lblFFVer As System.Windows.Forms.Label
    Friend WithEvents lblMainVer As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RFactor As System.Windows.Forms.NumericUpDown
    Friend WithEvents HobsOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents HPConstant As System.Windows.Forms.NumericUpDown
    Friend WithEvents TITAdjust As System.Windows.Forms.NumericUpDown
    Friend WithEvents OATAdjust As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAmpsCal As System.Windows.Forms.Button
    Friend WithEvents btnEraseDatalog As System.Windows.Forms.Button
    Friend WithEvents btnSetSN As System.Windows.Forms.Button
    Friend WithEvents tbSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents OATTimer As System.Windows.Forms.Timer
    Friend WithEvents FactoryPanel As System.Windows.Forms.Panel
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents lblEzCfgVer As System.Windows.Forms.Label
    Friend WithEvents cbOrigTIT As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EngineConstant As System.Windows.Forms.NumericUpDown
    Friend WithEvents HPWR As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbAmpsZero As System.Windows.Forms.GroupBox
    Friend WithEvents btnMapCal As System.Windows.Forms.Button
    Friend WithEvents gbHPCalc As System.Windows.Forms.GroupBox
    Friend WithEvents gbRPM As System.Windows.Forms.GroupBox
    Friend WithEvents gbTIT As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TurbineRPMPanel As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NpTachVal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Np_100_pct As System.Windows.Forms.NumericUpDown
    Friend WithEvents AmpsShunt As System.Windows.Forms.ComboBox
    Friend WithEvents lblAmpsShunt As System.Windows.Forms.Label
    Friend WithEvents gbHobsOn As System.Windows.Forms.GroupBox
    Friend WithEvents gbPressCal As System.Windows.Forms.GroupBox
    Friend WithEvents gbOAT As System.Windows.Forms.GroupBox
    Friend WithEvents lblNeedSave As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPartNumber As System.Windows.Forms.Label
    Friend WithEvents OATUpDown As System.Windows.Forms.NumericUpDown

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lblPartNumber = New System.Windows.Forms.Label
        Me.lblEzCfgVer = New System.Windows.Forms.Label
        Me.lblDspVer = New System.Windows.Forms.Label
        Me.lblFFVer = New System.Windows.Forms.Label
        Me.lblMainVer = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.gbHPCalc = New System.Windows.Forms.GroupBox
        Me.TurbineRPMPanel = New System.Windows.Forms.GroupBox
        Me.Np_100_pct = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.NpTachVal = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.EngineConstant = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.HPWR = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.HPConstant = New System.Windows.Forms.NumericUpDown
        Me.gbHobsOn = New System.Windows.Forms.GroupBox
        Me.HobsOn = New System.Windows.Forms.NumericUpDown
        Me.gbRPM = New System.Windows.Forms.GroupBox
        Me.RFactor = New System.Windows.Forms.NumericUpDown
        Me.gbAmpsZero = New System.Windows.Forms.GroupBox
        Me.AmpsShunt = New System.Windows.Forms.ComboBox
        Me.btnAmpsCal = New System.Windows.Forms.Button
        Me.lblAmpsShunt = New System.Windows.Forms.Label
        Me.gbPressCal = New System.Windows.Forms.GroupBox
        Me.btnMapCal = New System.Windows.Forms.Button
        Me.gbTIT = New System.Windows.Forms.GroupBox
        Me.cbOrigTIT = New System.Windows.Forms.CheckBox
        Me.TITAdjust = New System.Windows.Forms.NumericUpDown
        Me.gbOAT = New System.Windows.Forms.GroupBox
        Me.OATAdjust = New System.Windows.Forms.NumericUpDown
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.FactoryPanel = New System.Windows.Forms.Panel
        Me.btnClearAll = New System.Windows.Forms.Button
        Me.tbSerialNo = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.OATUpDown = New System.Windows.Forms.NumericUpDown
        Me.btnEraseDatalog = New System.Windows.Forms.Button
        Me.btnSetSN = New System.Windows.Forms.Button
        Me.OATTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblNeedSave = New System.Windows.Forms.Label
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gbHPCalc.SuspendLayout()
        Me.TurbineRPMPanel.SuspendLayout()
        CType(Me.Np_100_pct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NpTachVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EngineConstant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HPWR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HPConstant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbHobsOn.SuspendLayout()
        CType(Me.HobsOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRPM.SuspendLayout()
        CType(Me.RFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAmpsZero.SuspendLayout()
        Me.gbPressCal.SuspendLayout()
        Me.gbTIT.SuspendLayout()
        CType(Me.TITAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOAT.SuspendLayout()
        CType(Me.OATAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FactoryPanel.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.OATUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Text = ""
        Me.lblTitle.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblPartNumber)
        Me.GroupBox7.Controls.Add(Me.lblEzCfgVer)
        Me.GroupBox7.Controls.Add(Me.lblDspVer)
        Me.GroupBox7.Controls.Add(Me.lblFFVer)
        Me.GroupBox7.Controls.Add(Me.lblMainVer)
        Me.GroupBox7.Location = New System.Drawing.Point(344, 56)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(176, 136)
        Me.GroupBox7.TabIndex = 50
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Software Versions"
        '
        'lblPartNumber
        '
        Me.lblPartNumber.Location = New System.Drawing.Point(8, 22)
        Me.lblPartNumber.Name = "lblPartNumber"
        Me.lblPartNumber.Size = New System.Drawing.Size(162, 16)
        Me.lblPartNumber.TabIndex = 4
        '
        'lblEzCfgVer
        '
        Me.lblEzCfgVer.Location = New System.Drawing.Point(8, 110)
        Me.lblEzCfgVer.Name = "lblEzCfgVer"
        Me.lblEzCfgVer.Size = New System.Drawing.Size(162, 16)
        Me.lblEzCfgVer.TabIndex = 3
        '
        'lblDspVer
        '
        Me.lblDspVer.Location = New System.Drawing.Point(8, 88)
        Me.lblDspVer.Name = "lblDspVer"
        Me.lblDspVer.Size = New System.Drawing.Size(162, 16)
        Me.lblDspVer.TabIndex = 2
        '
        'lblFFVer
        '
        Me.lblFFVer.Location = New System.Drawing.Point(8, 66)
        Me.lblFFVer.Name = "lblFFVer"
        Me.lblFFVer.Size = New System.Drawing.Size(162, 16)
        Me.lblFFVer.TabIndex = 1
        '
        'lblMainVer
        '
        Me.lblMainVer.Location = New System.Drawing.Point(8, 44)
        Me.lblMainVer.Name = "lblMainVer"
        Me.lblMainVer.Size = New System.Drawing.Size(162, 16)
        Me.lblMainVer.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.gbHPCalc)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Controls.Add(Me.gbHobsOn)
        Me.GroupBox5.Controls.Add(Me.gbRPM)
        Me.GroupBox5.Controls.Add(Me.gbAmpsZero)
        Me.GroupBox5.Controls.Add(Me.gbPressCal)
        Me.GroupBox5.Controls.Add(Me.gbTIT)
        Me.GroupBox5.Controls.Add(Me.gbOAT)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(296, 280)
        Me.GroupBox5.TabIndex = 55
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "EDM User Calibrations"
        '
        'gbHPCalc
        '
        Me.gbHPCalc.Controls.Add(Me.Label4)
        Me.gbHPCalc.Controls.Add(Me.EngineConstant)
        Me.gbHPCalc.Controls.Add(Me.Label3)
        Me.gbHPCalc.Controls.Add(Me.HPWR)
        Me.gbHPCalc.Controls.Add(Me.Label2)
        Me.gbHPCalc.Controls.Add(Me.HPConstant)
        Me.gbHPCalc.Controls.Add(Me.TurbineRPMPanel)
        Me.gbHPCalc.Location = New System.Drawing.Point(144, 78)
        Me.gbHPCalc.Name = "gbHPCalc"
        Me.gbHPCalc.Size = New System.Drawing.Size(136, 120)
        Me.gbHPCalc.TabIndex = 59
        Me.gbHPCalc.TabStop = False
        Me.gbHPCalc.Text = "HP Calculations"
        '
        'TurbineRPMPanel
        '
        Me.TurbineRPMPanel.Controls.Add(Me.Np_100_pct)
        Me.TurbineRPMPanel.Controls.Add(Me.Label6)
        Me.TurbineRPMPanel.Controls.Add(Me.NpTachVal)
        Me.TurbineRPMPanel.Controls.Add(Me.Label5)
        Me.TurbineRPMPanel.Location = New System.Drawing.Point(0, 0)
        Me.TurbineRPMPanel.Name = "TurbineRPMPanel"
        Me.TurbineRPMPanel.Size = New System.Drawing.Size(136, 112)
        Me.TurbineRPMPanel.TabIndex = 0
        Me.TurbineRPMPanel.TabStop = False
        Me.TurbineRPMPanel.Text = "Np Calibration"
        '
        'Np_100_pct
        '
        Me.Np_100_pct.Location = New System.Drawing.Point(72, 80)
        Me.Np_100_pct.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Np_100_pct.Minimum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.Np_100_pct.Name = "Np_100_pct"
        Me.Np_100_pct.Size = New System.Drawing.Size(56, 20)
        Me.Np_100_pct.TabIndex = 51
        Me.Np_100_pct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Np_100_pct.Value = New Decimal(New Integer() {2080, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "100% RPM"
        '
        'NpTachVal
        '
        Me.NpTachVal.Location = New System.Drawing.Point(72, 40)
        Me.NpTachVal.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NpTachVal.Minimum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NpTachVal.Name = "NpTachVal"
        Me.NpTachVal.Size = New System.Drawing.Size(56, 20)
        Me.NpTachVal.TabIndex = 48
        Me.NpTachVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NpTachVal.Value = New Decimal(New Integer() {4200, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 32)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Tach-Gen Reading at 100% RPM"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "Engine Constant:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EngineConstant
        '
        Me.EngineConstant.DecimalPlaces = 2
        Me.EngineConstant.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.EngineConstant.Location = New System.Drawing.Point(80, 88)
        Me.EngineConstant.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.EngineConstant.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.EngineConstant.Name = "EngineConstant"
        Me.EngineConstant.Size = New System.Drawing.Size(48, 20)
        Me.EngineConstant.TabIndex = 51
        Me.EngineConstant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.EngineConstant.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 23)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Rated HP:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HPWR
        '
        Me.HPWR.Location = New System.Drawing.Point(80, 24)
        Me.HPWR.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.HPWR.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.HPWR.Name = "HPWR"
        Me.HPWR.Size = New System.Drawing.Size(48, 20)
        Me.HPWR.TabIndex = 49
        Me.HPWR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HPWR.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "HP Constant:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HPConstant
        '
        Me.HPConstant.Location = New System.Drawing.Point(80, 56)
        Me.HPConstant.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.HPConstant.Minimum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.HPConstant.Name = "HPConstant"
        Me.HPConstant.Size = New System.Drawing.Size(48, 20)
        Me.HPConstant.TabIndex = 47
        Me.HPConstant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HPConstant.Value = New Decimal(New Integer() {45, 0, 0, 0})
        '
        'gbHobsOn
        '
        Me.gbHobsOn.Controls.Add(Me.HobsOn)
        Me.gbHobsOn.Location = New System.Drawing.Point(24, 221)
        Me.gbHobsOn.Name = "gbHobsOn"
        Me.gbHobsOn.Size = New System.Drawing.Size(104, 56)
        Me.gbHobsOn.TabIndex = 58
        Me.gbHobsOn.TabStop = False
        Me.gbHobsOn.Text = "Hobbs on RPM"
        '
        'HobsOn
        '
        Me.HobsOn.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.HobsOn.Location = New System.Drawing.Point(32, 26)
        Me.HobsOn.Maximum = New Decimal(New Integer() {1500, 0, 0, 0})
        Me.HobsOn.Minimum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.HobsOn.Name = "HobsOn"
        Me.HobsOn.Size = New System.Drawing.Size(56, 20)
        Me.HobsOn.TabIndex = 47
        Me.HobsOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HobsOn.Value = New Decimal(New Integer() {800, 0, 0, 0})
        '
        'gbRPM
        '
        Me.gbRPM.Controls.Add(Me.RFactor)
        Me.gbRPM.Location = New System.Drawing.Point(24, 158)
        Me.gbRPM.Name = "gbRPM"
        Me.gbRPM.Size = New System.Drawing.Size(104, 56)
        Me.gbRPM.TabIndex = 57
        Me.gbRPM.TabStop = False
        Me.gbRPM.Text = "RPM Factor"
        '
        'RFactor
        '
        Me.RFactor.Location = New System.Drawing.Point(32, 26)
        Me.RFactor.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.RFactor.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.RFactor.Name = "RFactor"
        Me.RFactor.Size = New System.Drawing.Size(56, 20)
        Me.RFactor.TabIndex = 47
        Me.RFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.RFactor.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'gbAmpsZero
        '
        Me.gbAmpsZero.Controls.Add(Me.AmpsShunt)
        Me.gbAmpsZero.Controls.Add(Me.btnAmpsCal)
        Me.gbAmpsZero.Controls.Add(Me.lblAmpsShunt)
        Me.gbAmpsZero.Location = New System.Drawing.Point(144, 199)
        Me.gbAmpsZero.Name = "gbAmpsZero"
        Me.gbAmpsZero.Size = New System.Drawing.Size(136, 80)
        Me.gbAmpsZero.TabIndex = 56
        Me.gbAmpsZero.TabStop = False
        Me.gbAmpsZero.Text = "Amps Zero"
        Me.gbAmpsZero.Visible = False
        '
        'AmpsShunt
        '
        Me.AmpsShunt.Items.AddRange(New Object() {"50", "60", "100", "200"})
        Me.AmpsShunt.Location = New System.Drawing.Point(80, 16)
        Me.AmpsShunt.Name = "AmpsShunt"
        Me.AmpsShunt.Size = New System.Drawing.Size(48, 21)
        Me.AmpsShunt.TabIndex = 87
        '
        'btnAmpsCal
        '
        Me.btnAmpsCal.Location = New System.Drawing.Point(8, 48)
        Me.btnAmpsCal.Name = "btnAmpsCal"
        Me.btnAmpsCal.Size = New System.Drawing.Size(120, 23)
        Me.btnAmpsCal.TabIndex = 0
        Me.btnAmpsCal.Text = "Calibrate Now"
        Me.btnAmpsCal.UseVisualStyleBackColor = True
        '
        'lblAmpsShunt
        '
        Me.lblAmpsShunt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAmpsShunt.Location = New System.Drawing.Point(8, 16)
        Me.lblAmpsShunt.Name = "lblAmpsShunt"
        Me.lblAmpsShunt.Size = New System.Drawing.Size(72, 20)
        Me.lblAmpsShunt.TabIndex = 86
        Me.lblAmpsShunt.Text = "Shunt Value:"
        Me.lblAmpsShunt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbPressCal
        '
        Me.gbPressCal.Controls.Add(Me.btnMapCal)
        Me.gbPressCal.Location = New System.Drawing.Point(144, 16)
        Me.gbPressCal.Name = "gbPressCal"
        Me.gbPressCal.Size = New System.Drawing.Size(136, 56)
        Me.gbPressCal.TabIndex = 55
        Me.gbPressCal.TabStop = False
        Me.gbPressCal.Text = "Pressure Calculations"
        '
        'btnMapCal
        '
        Me.btnMapCal.Location = New System.Drawing.Point(8, 22)
        Me.btnMapCal.Name = "btnMapCal"
        Me.btnMapCal.Size = New System.Drawing.Size(120, 23)
        Me.btnMapCal.TabIndex = 1
        Me.btnMapCal.Text = "Calibrate Now"
        Me.btnMapCal.UseVisualStyleBackColor = True
        '
        'gbTIT
        '
        Me.gbTIT.Controls.Add(Me.cbOrigTIT)
        Me.gbTIT.Controls.Add(Me.TITAdjust)
        Me.gbTIT.Location = New System.Drawing.Point(24, 79)
        Me.gbTIT.Name = "gbTIT"
        Me.gbTIT.Size = New System.Drawing.Size(104, 72)
        Me.gbTIT.TabIndex = 53
        Me.gbTIT.TabStop = False
        Me.gbTIT.Text = "TIT Adjustment"
        '
        'cbOrigTIT
        '
        Me.cbOrigTIT.Location = New System.Drawing.Point(8, 16)
        Me.cbOrigTIT.Name = "cbOrigTIT"
        Me.cbOrigTIT.Size = New System.Drawing.Size(88, 16)
        Me.cbOrigTIT.TabIndex = 61
        Me.cbOrigTIT.Text = "Original TIT"
        '
        'TITAdjust
        '
        Me.TITAdjust.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.TITAdjust.Location = New System.Drawing.Point(32, 38)
        Me.TITAdjust.Maximum = New Decimal(New Integer() {975, 0, 0, 0})
        Me.TITAdjust.Minimum = New Decimal(New Integer() {975, 0, 0, -2147483648})
        Me.TITAdjust.Name = "TITAdjust"
        Me.TITAdjust.Size = New System.Drawing.Size(56, 20)
        Me.TITAdjust.TabIndex = 47
        Me.TITAdjust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gbOAT
        '
        Me.gbOAT.Controls.Add(Me.OATAdjust)
        Me.gbOAT.Location = New System.Drawing.Point(24, 16)
        Me.gbOAT.Name = "gbOAT"
        Me.gbOAT.Size = New System.Drawing.Size(104, 56)
        Me.gbOAT.TabIndex = 52
        Me.gbOAT.TabStop = False
        Me.gbOAT.Text = "OAT Adjustment"
        '
        'OATAdjust
        '
        Me.OATAdjust.Location = New System.Drawing.Point(32, 24)
        Me.OATAdjust.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.OATAdjust.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.OATAdjust.Name = "OATAdjust"
        Me.OATAdjust.Size = New System.Drawing.Size(56, 20)
        Me.OATAdjust.TabIndex = 49
        Me.OATAdjust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(138, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(152, 122)
        Me.Panel1.TabIndex = 60
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(320, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 23)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "EDM Calibration"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FactoryPanel
        '
        Me.FactoryPanel.Controls.Add(Me.btnClearAll)
        Me.FactoryPanel.Controls.Add(Me.tbSerialNo)
        Me.FactoryPanel.Controls.Add(Me.GroupBox10)
        Me.FactoryPanel.Controls.Add(Me.btnEraseDatalog)
        Me.FactoryPanel.Controls.Add(Me.btnSetSN)
        Me.FactoryPanel.Location = New System.Drawing.Point(312, 200)
        Me.FactoryPanel.Name = "FactoryPanel"
        Me.FactoryPanel.Size = New System.Drawing.Size(224, 100)
        Me.FactoryPanel.TabIndex = 61
        Me.FactoryPanel.Visible = False
        '
        'btnClearAll
        '
        Me.btnClearAll.Location = New System.Drawing.Point(8, 39)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(88, 23)
        Me.btnClearAll.TabIndex = 65
        Me.btnClearAll.Text = "Clear All"
        Me.btnClearAll.UseVisualStyleBackColor = True
        Me.btnClearAll.Visible = False
        '
        'tbSerialNo
        '
        Me.tbSerialNo.Location = New System.Drawing.Point(120, 6)
        Me.tbSerialNo.MaxLength = 5
        Me.tbSerialNo.Name = "tbSerialNo"
        Me.tbSerialNo.Size = New System.Drawing.Size(88, 20)
        Me.tbSerialNo.TabIndex = 64
        Me.tbSerialNo.Text = "0"
        Me.tbSerialNo.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox10.Controls.Add(Me.OATUpDown)
        Me.GroupBox10.Location = New System.Drawing.Point(119, 40)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(104, 56)
        Me.GroupBox10.TabIndex = 63
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "OAT Calibration"
        '
        'OATUpDown
        '
        Me.OATUpDown.Location = New System.Drawing.Point(40, 24)
        Me.OATUpDown.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.OATUpDown.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.OATUpDown.Name = "OATUpDown"
        Me.OATUpDown.Size = New System.Drawing.Size(40, 20)
        Me.OATUpDown.TabIndex = 49
        Me.OATUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnEraseDatalog
        '
        Me.btnEraseDatalog.Location = New System.Drawing.Point(8, 72)
        Me.btnEraseDatalog.Name = "btnEraseDatalog"
        Me.btnEraseDatalog.Size = New System.Drawing.Size(88, 23)
        Me.btnEraseDatalog.TabIndex = 62
        Me.btnEraseDatalog.Text = "Erase Datalog"
        Me.btnEraseDatalog.UseVisualStyleBackColor = True
        Me.btnEraseDatalog.Visible = False
        '
        'btnSetSN
        '
        Me.btnSetSN.Location = New System.Drawing.Point(8, 8)
        Me.btnSetSN.Name = "btnSetSN"
        Me.btnSetSN.Size = New System.Drawing.Size(88, 23)
        Me.btnSetSN.TabIndex = 61
        Me.btnSetSN.Text = "Set Serial #"
        Me.btnSetSN.UseVisualStyleBackColor = True
        Me.btnSetSN.Visible = False
        '
        'OATTimer
        '
        Me.OATTimer.Interval = 1000
        '
        'lblNeedSave
        '
        Me.lblNeedSave.Location = New System.Drawing.Point(328, 208)
        Me.lblNeedSave.Name = "lblNeedSave"
        Me.lblNeedSave.Size = New System.Drawing.Size(192, 80)
        Me.lblNeedSave.TabIndex = 62
        Me.lblNeedSave.Text = "Configuration changes must be saved before OAT, Amps, or Pressure Calibration can be done.  Click Finish to save changes."
        '
        'ExpertCal
        '
        Me.Controls.Add(Me.FactoryPanel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.lblNeedSave)
        Me.Name = "ExpertCal"
        Me.Controls.SetChildIndex(Me.lblTitle, 0)
        Me.Controls.SetChildIndex(Me.lblNeedSave, 0)
        Me.Controls.SetChildIndex(Me.GroupBox7, 0)
        Me.Controls.SetChildIndex(Me.GroupBox5, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.FactoryPanel, 0)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.gbHPCalc.ResumeLayout(False)
        Me.TurbineRPMPanel.ResumeLayout(False)
        CType(Me.Np_100_pct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NpTachVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EngineConstant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HPWR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HPConstant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbHobsOn.ResumeLayout(False)
        CType(Me.HobsOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRPM.ResumeLayout(False)
        CType(Me.RFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAmpsZero.ResumeLayout(False)
        Me.gbPressCal.ResumeLayout(False)
        Me.gbTIT.ResumeLayout(False)
        CType(Me.TITAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOAT.ResumeLayout(False)
        CType(Me.OATAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FactoryPanel.ResumeLayout(False)
        Me.FactoryPanel.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.OATUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
