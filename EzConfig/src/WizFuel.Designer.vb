Partial Class WizFuel
    Inherits WizardPanel.WizardPanel

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents KF2Label As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents KF1 As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents KF2 As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents AuxSize As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents lblMain As System.Windows.Forms.Label
    Friend WithEvents lblAux As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MainSize As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lblBalAlarm As System.Windows.Forms.Label
    Friend WithEvents BalAlarm As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents cbBalAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents LVLAlarm As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents cbTankAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents cbAlarms As System.Windows.Forms.GroupBox
    Friend WithEvents LowAlarmUnits As System.Windows.Forms.Label
    Friend WithEvents lblBalAlarmPct As System.Windows.Forms.Label
    Friend WithEvents gbFuelLevel As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents MainTankInfo As System.Windows.Forms.TabPage
    Friend WithEvents AuxTankInfo As System.Windows.Forms.TabPage
    Friend WithEvents LAuxTank As WizardPanel.TankControl
    Friend WithEvents RAuxTank As WizardPanel.TankControl
    Friend WithEvents RTank As WizardPanel.TankControl
    Friend WithEvents LTank As WizardPanel.TankControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TypeNumPts1 As WizardPanel.TypeNumPts
    Friend WithEvents TypeNumPts2 As WizardPanel.TypeNumPts
    Friend WithEvents AuxLowAlarmUnits As System.Windows.Forms.Label
    Friend WithEvents AuxLVLAlarm As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents cboRLowSw As System.Windows.Forms.ComboBox
    Friend WithEvents cboLLowSw As System.Windows.Forms.ComboBox
    Friend WithEvents lblRL As System.Windows.Forms.Label
    Friend WithEvents lblLL As System.Windows.Forms.Label
    Friend WithEvents cbAuxTankAlarm As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WizFuel))
        Me.gbFuelLevel = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboUnits = New System.Windows.Forms.ComboBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.MainTankInfo = New System.Windows.Forms.TabPage
        Me.RTank = New WizardPanel.TankControl
        Me.LTank = New WizardPanel.TankControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TypeNumPts1 = New WizardPanel.TypeNumPts
        Me.AuxTankInfo = New System.Windows.Forms.TabPage
        Me.RAuxTank = New WizardPanel.TankControl
        Me.LAuxTank = New WizardPanel.TankControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TypeNumPts2 = New WizardPanel.TypeNumPts
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.MainSize = New WizardPanel.TELVERIA_UpDownCtl
        Me.KF2 = New WizardPanel.TELVERIA_UpDownCtl
        Me.KF1 = New WizardPanel.TELVERIA_UpDownCtl
        Me.AuxSize = New WizardPanel.TELVERIA_UpDownCtl
        Me.Label15 = New System.Windows.Forms.Label
        Me.KF2Label = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblMain = New System.Windows.Forms.Label
        Me.lblAux = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cbAlarms = New System.Windows.Forms.GroupBox
        Me.cboRLowSw = New System.Windows.Forms.ComboBox
        Me.cboLLowSw = New System.Windows.Forms.ComboBox
        Me.lblRL = New System.Windows.Forms.Label
        Me.lblLL = New System.Windows.Forms.Label
        Me.AuxLowAlarmUnits = New System.Windows.Forms.Label
        Me.AuxLVLAlarm = New WizardPanel.TELVERIA_UpDownCtl
        Me.cbAuxTankAlarm = New System.Windows.Forms.CheckBox
        Me.LowAlarmUnits = New System.Windows.Forms.Label
        Me.LVLAlarm = New WizardPanel.TELVERIA_UpDownCtl
        Me.cbTankAlarm = New System.Windows.Forms.CheckBox
        Me.lblBalAlarm = New System.Windows.Forms.Label
        Me.BalAlarm = New WizardPanel.TELVERIA_UpDownCtl
        Me.cbBalAlarm = New System.Windows.Forms.CheckBox
        Me.lblBalAlarmPct = New System.Windows.Forms.Label
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFuelLevel.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.MainTankInfo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.AuxTankInfo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.cbAlarms.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture
        '
        Me.Picture.Image = CType(resources.GetObject("Picture.Image"), System.Drawing.Image)
        Me.Picture.Location = New System.Drawing.Point(0, 0)
        Me.Picture.Size = New System.Drawing.Size(184, 160)
        '
        'lblTitle
        '
        Me.lblTitle.Text = ""
        '
        'gbFuelLevel
        '
        Me.gbFuelLevel.Controls.Add(Me.Label3)
        Me.gbFuelLevel.Controls.Add(Me.cboUnits)
        Me.gbFuelLevel.Controls.Add(Me.btnClear)
        Me.gbFuelLevel.Controls.Add(Me.TabControl1)
        Me.gbFuelLevel.Location = New System.Drawing.Point(184, 8)
        Me.gbFuelLevel.Name = "gbFuelLevel"
        Me.gbFuelLevel.Size = New System.Drawing.Size(352, 288)
        Me.gbFuelLevel.TabIndex = 2
        Me.gbFuelLevel.TabStop = False
        Me.gbFuelLevel.Text = "Fuel Level Parameters"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(214, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 19)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Units:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboUnits
        '
        Me.cboUnits.Items.AddRange(New Object() {"Gallons", "Pounds", "Liters", "Kilograms"})
        Me.cboUnits.Location = New System.Drawing.Point(248, 18)
        Me.cboUnits.Name = "cboUnits"
        Me.cboUnits.Size = New System.Drawing.Size(96, 21)
        Me.cboUnits.TabIndex = 45
        Me.cboUnits.Text = "Fuel Units"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(8, 18)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(79, 23)
        Me.btnClear.TabIndex = 41
        Me.btnClear.Text = "Clear Tables"
        Me.ToolTip1.SetToolTip(Me.btnClear, "Set all values to zero")
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.MainTankInfo)
        Me.TabControl1.Controls.Add(Me.AuxTankInfo)
        Me.TabControl1.Location = New System.Drawing.Point(8, 45)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(344, 243)
        Me.TabControl1.TabIndex = 49
        '
        'MainTankInfo
        '
        Me.MainTankInfo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MainTankInfo.Controls.Add(Me.RTank)
        Me.MainTankInfo.Controls.Add(Me.LTank)
        Me.MainTankInfo.Controls.Add(Me.Panel1)
        Me.MainTankInfo.Location = New System.Drawing.Point(4, 22)
        Me.MainTankInfo.Name = "MainTankInfo"
        Me.MainTankInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.MainTankInfo.Size = New System.Drawing.Size(336, 217)
        Me.MainTankInfo.TabIndex = 0
        Me.MainTankInfo.Text = "Main Tanks"
        Me.MainTankInfo.ToolTipText = "Main Tank Configuration Parameters"
        Me.MainTankInfo.UseVisualStyleBackColor = True
        '
        'RTank
        '
        Me.RTank.AuxTank = False
        Me.RTank.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RTank.ForAftChecked = False
        Me.RTank.ForAftVisible = False
        Me.RTank.FuelSensorType = CType(4, Byte)
        Me.RTank.FuelUnitsType = CType(0, Byte)
        Me.RTank.Location = New System.Drawing.Point(223, 0)
        Me.RTank.Name = "RTank"
        Me.RTank.NumPts = CType(2, Short)
        Me.RTank.RightTank = True
        Me.RTank.ShowDecimals = False
        Me.RTank.Size = New System.Drawing.Size(118, 224)
        Me.RTank.TabIndex = 51
        Me.RTank.TankCount = 4
        Me.RTank.TankEnabled = False
        Me.RTank.TankLabel = "RIGHT"
        Me.RTank.TankSize = New Decimal(New Integer() {0, 0, 0, 65536})
        Me.RTank.TankSizeLocked = False
        '
        'LTank
        '
        Me.LTank.AuxTank = False
        Me.LTank.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LTank.ForAftChecked = False
        Me.LTank.ForAftVisible = False
        Me.LTank.FuelSensorType = CType(4, Byte)
        Me.LTank.FuelUnitsType = CType(0, Byte)
        Me.LTank.Location = New System.Drawing.Point(-4, 0)
        Me.LTank.Name = "LTank"
        Me.LTank.NumPts = CType(2, Short)
        Me.LTank.RightTank = False
        Me.LTank.ShowDecimals = False
        Me.LTank.Size = New System.Drawing.Size(114, 224)
        Me.LTank.TabIndex = 50
        Me.LTank.TankCount = 4
        Me.LTank.TankEnabled = False
        Me.LTank.TankLabel = "LEFT"
        Me.LTank.TankSize = New Decimal(New Integer() {0, 0, 0, 65536})
        Me.LTank.TankSizeLocked = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TypeNumPts1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(338, 224)
        Me.Panel1.TabIndex = 52
        '
        'TypeNumPts1
        '
        Me.TypeNumPts1.ButtonsEnabled = False
        Me.TypeNumPts1.ButtonsVisible = False
        Me.TypeNumPts1.Location = New System.Drawing.Point(112, 8)
        Me.TypeNumPts1.Name = "TypeNumPts1"
        Me.TypeNumPts1.NumPts = 2
        Me.TypeNumPts1.SensorTypeIndex = 0
        Me.TypeNumPts1.SensorTypeLocked = True
        Me.TypeNumPts1.Size = New System.Drawing.Size(112, 210)
        Me.TypeNumPts1.TabIndex = 0
        Me.TypeNumPts1.Tag = "1"
        '
        'AuxTankInfo
        '
        Me.AuxTankInfo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.AuxTankInfo.Controls.Add(Me.RAuxTank)
        Me.AuxTankInfo.Controls.Add(Me.LAuxTank)
        Me.AuxTankInfo.Controls.Add(Me.Panel2)
        Me.AuxTankInfo.Location = New System.Drawing.Point(4, 22)
        Me.AuxTankInfo.Name = "AuxTankInfo"
        Me.AuxTankInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.AuxTankInfo.Size = New System.Drawing.Size(336, 217)
        Me.AuxTankInfo.TabIndex = 1
        Me.AuxTankInfo.Text = "Aux Tanks"
        Me.AuxTankInfo.ToolTipText = "Aux Tank Configuration Parameters"
        Me.AuxTankInfo.UseVisualStyleBackColor = True
        '
        'RAuxTank
        '
        Me.RAuxTank.AuxTank = True
        Me.RAuxTank.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RAuxTank.ForAftChecked = False
        Me.RAuxTank.ForAftVisible = False
        Me.RAuxTank.FuelSensorType = CType(4, Byte)
        Me.RAuxTank.FuelUnitsType = CType(0, Byte)
        Me.RAuxTank.Location = New System.Drawing.Point(223, 0)
        Me.RAuxTank.Name = "RAuxTank"
        Me.RAuxTank.NumPts = CType(2, Short)
        Me.RAuxTank.RightTank = True
        Me.RAuxTank.ShowDecimals = False
        Me.RAuxTank.Size = New System.Drawing.Size(123, 222)
        Me.RAuxTank.TabIndex = 1
        Me.RAuxTank.TankCount = 4
        Me.RAuxTank.TankEnabled = False
        Me.RAuxTank.TankLabel = "AUX"
        Me.RAuxTank.TankSize = New Decimal(New Integer() {0, 0, 0, 65536})
        Me.RAuxTank.TankSizeLocked = False
        '
        'LAuxTank
        '
        Me.LAuxTank.AuxTank = True
        Me.LAuxTank.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LAuxTank.ForAftChecked = False
        Me.LAuxTank.ForAftVisible = False
        Me.LAuxTank.FuelSensorType = CType(4, Byte)
        Me.LAuxTank.FuelUnitsType = CType(0, Byte)
        Me.LAuxTank.Location = New System.Drawing.Point(-4, 0)
        Me.LAuxTank.Name = "LAuxTank"
        Me.LAuxTank.NumPts = CType(2, Short)
        Me.LAuxTank.RightTank = False
        Me.LAuxTank.ShowDecimals = False
        Me.LAuxTank.Size = New System.Drawing.Size(114, 224)
        Me.LAuxTank.TabIndex = 0
        Me.LAuxTank.TankCount = 4
        Me.LAuxTank.TankEnabled = False
        Me.LAuxTank.TankLabel = "AUX"
        Me.LAuxTank.TankSize = New Decimal(New Integer() {0, 0, 0, 65536})
        Me.LAuxTank.TankSizeLocked = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TypeNumPts2)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(338, 216)
        Me.Panel2.TabIndex = 50
        '
        'TypeNumPts2
        '
        Me.TypeNumPts2.ButtonsEnabled = False
        Me.TypeNumPts2.ButtonsVisible = False
        Me.TypeNumPts2.Location = New System.Drawing.Point(112, 8)
        Me.TypeNumPts2.Name = "TypeNumPts2"
        Me.TypeNumPts2.NumPts = 2
        Me.TypeNumPts2.SensorTypeIndex = 0
        Me.TypeNumPts2.SensorTypeLocked = True
        Me.TypeNumPts2.Size = New System.Drawing.Size(112, 210)
        Me.TypeNumPts2.TabIndex = 0
        Me.TypeNumPts2.Tag = "2"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.MainSize)
        Me.GroupBox4.Controls.Add(Me.KF2)
        Me.GroupBox4.Controls.Add(Me.KF1)
        Me.GroupBox4.Controls.Add(Me.AuxSize)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.KF2Label)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.lblMain)
        Me.GroupBox4.Controls.Add(Me.lblAux)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 186)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(184, 110)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Fuel Flow Data"
        '
        'MainSize
        '
        Me.MainSize.DecimalPlaces = 0
        Me.MainSize.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MainSize.Location = New System.Drawing.Point(104, 12)
        Me.MainSize.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.MainSize.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MainSize.Name = "MainSize"
        Me.MainSize.ReadOnly = False
        Me.MainSize.Size = New System.Drawing.Size(48, 20)
        Me.MainSize.TabIndex = 30
        Me.MainSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MainSize.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'KF2
        '
        Me.KF2.DecimalPlaces = 0
        Me.KF2.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.KF2.Location = New System.Drawing.Point(104, 84)
        Me.KF2.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.KF2.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.KF2.Name = "KF2"
        Me.KF2.ReadOnly = False
        Me.KF2.Size = New System.Drawing.Size(48, 20)
        Me.KF2.TabIndex = 3
        Me.KF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KF2.Value = New Decimal(New Integer() {2990, 0, 0, 0})
        '
        'KF1
        '
        Me.KF1.DecimalPlaces = 0
        Me.KF1.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.KF1.Location = New System.Drawing.Point(104, 60)
        Me.KF1.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.KF1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.KF1.Name = "KF1"
        Me.KF1.ReadOnly = False
        Me.KF1.Size = New System.Drawing.Size(48, 20)
        Me.KF1.TabIndex = 2
        Me.KF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KF1.Value = New Decimal(New Integer() {2990, 0, 0, 0})
        '
        'AuxSize
        '
        Me.AuxSize.DecimalPlaces = 0
        Me.AuxSize.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AuxSize.Location = New System.Drawing.Point(104, 36)
        Me.AuxSize.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.AuxSize.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.AuxSize.Name = "AuxSize"
        Me.AuxSize.ReadOnly = False
        Me.AuxSize.Size = New System.Drawing.Size(48, 20)
        Me.AuxSize.TabIndex = 1
        Me.AuxSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AuxSize.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 16)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Aux Useable:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KF2Label
        '
        Me.KF2Label.Location = New System.Drawing.Point(16, 86)
        Me.KF2Label.Name = "KF2Label"
        Me.KF2Label.Size = New System.Drawing.Size(88, 16)
        Me.KF2Label.TabIndex = 11
        Me.KF2Label.Text = "K Factor 2:"
        Me.KF2Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(16, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 16)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "K Factor 1:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Main Useable:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMain
        '
        Me.lblMain.Location = New System.Drawing.Point(152, 14)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(24, 16)
        Me.lblMain.TabIndex = 28
        Me.lblMain.Text = "Gal"
        Me.lblMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAux
        '
        Me.lblAux.Location = New System.Drawing.Point(152, 38)
        Me.lblAux.Name = "lblAux"
        Me.lblAux.Size = New System.Drawing.Size(24, 16)
        Me.lblAux.TabIndex = 29
        Me.lblAux.Text = "Gal"
        Me.lblAux.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'cbAlarms
        '
        Me.cbAlarms.Controls.Add(Me.cboRLowSw)
        Me.cbAlarms.Controls.Add(Me.cboLLowSw)
        Me.cbAlarms.Controls.Add(Me.lblRL)
        Me.cbAlarms.Controls.Add(Me.lblLL)
        Me.cbAlarms.Controls.Add(Me.AuxLowAlarmUnits)
        Me.cbAlarms.Controls.Add(Me.AuxLVLAlarm)
        Me.cbAlarms.Controls.Add(Me.cbAuxTankAlarm)
        Me.cbAlarms.Controls.Add(Me.LowAlarmUnits)
        Me.cbAlarms.Controls.Add(Me.LVLAlarm)
        Me.cbAlarms.Controls.Add(Me.cbTankAlarm)
        Me.cbAlarms.Controls.Add(Me.lblBalAlarm)
        Me.cbAlarms.Controls.Add(Me.BalAlarm)
        Me.cbAlarms.Controls.Add(Me.cbBalAlarm)
        Me.cbAlarms.Controls.Add(Me.lblBalAlarmPct)
        Me.cbAlarms.Location = New System.Drawing.Point(0, 8)
        Me.cbAlarms.Name = "cbAlarms"
        Me.cbAlarms.Size = New System.Drawing.Size(184, 184)
        Me.cbAlarms.TabIndex = 30
        Me.cbAlarms.TabStop = False
        Me.cbAlarms.Text = "Fuel Level Alarms"
        '
        'cboRLowSw
        '
        Me.cboRLowSw.ItemHeight = 13
        Me.cboRLowSw.Items.AddRange(New Object() {"None", "Sense Low", "Sense High"})
        Me.cboRLowSw.Location = New System.Drawing.Point(92, 153)
        Me.cboRLowSw.Name = "cboRLowSw"
        Me.cboRLowSw.Size = New System.Drawing.Size(68, 21)
        Me.cboRLowSw.TabIndex = 40
        Me.cboRLowSw.Text = "None"
        Me.cboRLowSw.Visible = False
        '
        'cboLLowSw
        '
        Me.cboLLowSw.ItemHeight = 13
        Me.cboLLowSw.Items.AddRange(New Object() {"None", "Sense Low", "Sense High"})
        Me.cboLLowSw.Location = New System.Drawing.Point(24, 153)
        Me.cboLLowSw.Name = "cboLLowSw"
        Me.cboLLowSw.Size = New System.Drawing.Size(72, 21)
        Me.cboLLowSw.TabIndex = 39
        Me.cboLLowSw.Text = "None"
        Me.cboLLowSw.Visible = False
        '
        'lblRL
        '
        Me.lblRL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRL.Location = New System.Drawing.Point(160, 155)
        Me.lblRL.Name = "lblRL"
        Me.lblRL.Size = New System.Drawing.Size(16, 16)
        Me.lblRL.TabIndex = 42
        Me.lblRL.Text = "R"
        Me.lblRL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRL.Visible = False
        '
        'lblLL
        '
        Me.lblLL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLL.Location = New System.Drawing.Point(8, 155)
        Me.lblLL.Name = "lblLL"
        Me.lblLL.Size = New System.Drawing.Size(16, 16)
        Me.lblLL.TabIndex = 41
        Me.lblLL.Text = "L"
        Me.lblLL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLL.Visible = False
        '
        'AuxLowAlarmUnits
        '
        Me.AuxLowAlarmUnits.Location = New System.Drawing.Point(88, 83)
        Me.AuxLowAlarmUnits.Name = "AuxLowAlarmUnits"
        Me.AuxLowAlarmUnits.Size = New System.Drawing.Size(88, 18)
        Me.AuxLowAlarmUnits.TabIndex = 45
        Me.AuxLowAlarmUnits.Text = "Gal remaining each tank"
        Me.AuxLowAlarmUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AuxLVLAlarm
        '
        Me.AuxLVLAlarm.DecimalPlaces = 1
        Me.AuxLVLAlarm.Enabled = False
        Me.AuxLVLAlarm.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AuxLVLAlarm.Location = New System.Drawing.Point(24, 80)
        Me.AuxLVLAlarm.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.AuxLVLAlarm.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.AuxLVLAlarm.Name = "AuxLVLAlarm"
        Me.AuxLVLAlarm.ReadOnly = False
        Me.AuxLVLAlarm.Size = New System.Drawing.Size(64, 20)
        Me.AuxLVLAlarm.TabIndex = 44
        Me.AuxLVLAlarm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AuxLVLAlarm.Value = New Decimal(New Integer() {25, 0, 0, 65536})
        '
        'cbAuxTankAlarm
        '
        Me.cbAuxTankAlarm.Location = New System.Drawing.Point(16, 58)
        Me.cbAuxTankAlarm.Name = "cbAuxTankAlarm"
        Me.cbAuxTankAlarm.Size = New System.Drawing.Size(160, 24)
        Me.cbAuxTankAlarm.TabIndex = 43
        Me.cbAuxTankAlarm.Text = "Aux Tank Level Low Alarm"
        '
        'LowAlarmUnits
        '
        Me.LowAlarmUnits.Location = New System.Drawing.Point(88, 38)
        Me.LowAlarmUnits.Name = "LowAlarmUnits"
        Me.LowAlarmUnits.Size = New System.Drawing.Size(88, 24)
        Me.LowAlarmUnits.TabIndex = 37
        Me.LowAlarmUnits.Text = "Gal remaining each tank"
        Me.LowAlarmUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LVLAlarm
        '
        Me.LVLAlarm.DecimalPlaces = 1
        Me.LVLAlarm.Enabled = False
        Me.LVLAlarm.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LVLAlarm.Location = New System.Drawing.Point(24, 35)
        Me.LVLAlarm.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.LVLAlarm.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.LVLAlarm.Name = "LVLAlarm"
        Me.LVLAlarm.ReadOnly = False
        Me.LVLAlarm.Size = New System.Drawing.Size(64, 20)
        Me.LVLAlarm.TabIndex = 35
        Me.LVLAlarm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LVLAlarm.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'cbTankAlarm
        '
        Me.cbTankAlarm.Location = New System.Drawing.Point(16, 13)
        Me.cbTankAlarm.Name = "cbTankAlarm"
        Me.cbTankAlarm.Size = New System.Drawing.Size(160, 24)
        Me.cbTankAlarm.TabIndex = 34
        Me.cbTankAlarm.Text = "Main Tank Level Low Alarm"
        '
        'lblBalAlarm
        '
        Me.lblBalAlarm.Location = New System.Drawing.Point(24, 128)
        Me.lblBalAlarm.Name = "lblBalAlarm"
        Me.lblBalAlarm.Size = New System.Drawing.Size(88, 16)
        Me.lblBalAlarm.TabIndex = 32
        Me.lblBalAlarm.Text = "Max Difference"
        Me.lblBalAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBalAlarm.Visible = False
        '
        'BalAlarm
        '
        Me.BalAlarm.DecimalPlaces = 0
        Me.BalAlarm.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.BalAlarm.Location = New System.Drawing.Point(112, 128)
        Me.BalAlarm.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.BalAlarm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.BalAlarm.Name = "BalAlarm"
        Me.BalAlarm.ReadOnly = False
        Me.BalAlarm.Size = New System.Drawing.Size(40, 20)
        Me.BalAlarm.TabIndex = 31
        Me.BalAlarm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BalAlarm.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.BalAlarm.Visible = False
        '
        'cbBalAlarm
        '
        Me.cbBalAlarm.Location = New System.Drawing.Point(16, 104)
        Me.cbBalAlarm.Name = "cbBalAlarm"
        Me.cbBalAlarm.Size = New System.Drawing.Size(128, 24)
        Me.cbBalAlarm.TabIndex = 30
        Me.cbBalAlarm.Text = "Tank Balance Alarm"
        Me.cbBalAlarm.Visible = False
        '
        'lblBalAlarmPct
        '
        Me.lblBalAlarmPct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalAlarmPct.Location = New System.Drawing.Point(152, 128)
        Me.lblBalAlarmPct.Name = "lblBalAlarmPct"
        Me.lblBalAlarmPct.Size = New System.Drawing.Size(16, 16)
        Me.lblBalAlarmPct.TabIndex = 33
        Me.lblBalAlarmPct.Text = "%"
        Me.lblBalAlarmPct.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBalAlarmPct.Visible = False
        '
        'WizFuel
        '
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gbFuelLevel)
        Me.Controls.Add(Me.cbAlarms)
        Me.Name = "WizFuel"
        Me.Title = ""
        Me.Controls.SetChildIndex(Me.Picture, 0)
        Me.Controls.SetChildIndex(Me.cbAlarms, 0)
        Me.Controls.SetChildIndex(Me.lblTitle, 0)
        Me.Controls.SetChildIndex(Me.gbFuelLevel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox4, 0)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFuelLevel.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.MainTankInfo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.AuxTankInfo.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.cbAlarms.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
