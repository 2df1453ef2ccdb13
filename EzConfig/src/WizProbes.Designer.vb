<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WizProbes
    Inherits WizardPanel.WizardPanel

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

    Friend WithEvents cbDiesel As System.Windows.Forms.CheckBox
    Friend WithEvents cbTIT As System.Windows.Forms.CheckBox
    Friend WithEvents cbIAT As System.Windows.Forms.CheckBox
    Friend WithEvents cbMAP As System.Windows.Forms.CheckBox
    Friend WithEvents cbOilT As System.Windows.Forms.CheckBox
    Friend WithEvents cbOilP As System.Windows.Forms.CheckBox
    Friend WithEvents cbAmps1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbAmps2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbVolts2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbFuelP As System.Windows.Forms.CheckBox
    Friend WithEvents cbVolts1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCHTEGT As System.Windows.Forms.CheckBox
    Friend WithEvents cbRPM As System.Windows.Forms.CheckBox
    Friend WithEvents cbFuelFlow As System.Windows.Forms.CheckBox
    Friend WithEvents cbCDT As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rbEngTempInC As System.Windows.Forms.RadioButton
    Friend WithEvents rbEngTempInF As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOatF As System.Windows.Forms.RadioButton
    Friend WithEvents rbOatC As System.Windows.Forms.RadioButton
    Friend WithEvents Turb_Panel As System.Windows.Forms.Panel
    Friend WithEvents cbITT As System.Windows.Forms.CheckBox
    Friend WithEvents cbTorque As System.Windows.Forms.CheckBox
    Friend WithEvents cbN1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbN2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbTorquePSI As System.Windows.Forms.CheckBox
    Friend WithEvents cbTIT2 As System.Windows.Forms.CheckBox
    Friend WithEvents gbEngTemp As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WizProbes))
        Me.cbDiesel = New System.Windows.Forms.CheckBox()
        Me.cbTIT = New System.Windows.Forms.CheckBox()
        Me.cbIAT = New System.Windows.Forms.CheckBox()
        Me.cbCDT = New System.Windows.Forms.CheckBox()
        Me.cbMAP = New System.Windows.Forms.CheckBox()
        Me.cbOilT = New System.Windows.Forms.CheckBox()
        Me.cbOilP = New System.Windows.Forms.CheckBox()
        Me.cbRPM = New System.Windows.Forms.CheckBox()
        Me.cbAmps1 = New System.Windows.Forms.CheckBox()
        Me.cbAmps2 = New System.Windows.Forms.CheckBox()
        Me.cbVolts2 = New System.Windows.Forms.CheckBox()
        Me.cbFuelP = New System.Windows.Forms.CheckBox()
        Me.cbFuelFlow = New System.Windows.Forms.CheckBox()
        Me.cbVolts1 = New System.Windows.Forms.CheckBox()
        Me.cbCHTEGT = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbTorquePSI = New System.Windows.Forms.CheckBox()
        Me.gbEngTemp = New System.Windows.Forms.GroupBox()
        Me.rbEngTempInF = New System.Windows.Forms.RadioButton()
        Me.rbEngTempInC = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbOatF = New System.Windows.Forms.RadioButton()
        Me.rbOatC = New System.Windows.Forms.RadioButton()
        Me.Turb_Panel = New System.Windows.Forms.Panel()
        Me.cbN2 = New System.Windows.Forms.CheckBox()
        Me.cbN1 = New System.Windows.Forms.CheckBox()
        Me.cbTorque = New System.Windows.Forms.CheckBox()
        Me.cbITT = New System.Windows.Forms.CheckBox()
        Me.cbTIT2 = New System.Windows.Forms.CheckBox()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbEngTemp.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Turb_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture
        '
        Me.Picture.Image = CType(resources.GetObject("Picture.Image"), System.Drawing.Image)
        '
        'lblTitle
        '
        Me.lblTitle.Text = "Probes / Options"
        '
        'cbDiesel
        '
        Me.cbDiesel.Location = New System.Drawing.Point(296, 160)
        Me.cbDiesel.Name = "cbDiesel"
        Me.cbDiesel.Size = New System.Drawing.Size(112, 16)
        Me.cbDiesel.TabIndex = 29
        Me.cbDiesel.Text = "Diesel"
        '
        'cbTIT
        '
        Me.cbTIT.Location = New System.Drawing.Point(296, 96)
        Me.cbTIT.Name = "cbTIT"
        Me.cbTIT.Size = New System.Drawing.Size(112, 16)
        Me.cbTIT.TabIndex = 30
        Me.cbTIT.Text = "TIT"
        '
        'cbIAT
        '
        Me.cbIAT.Location = New System.Drawing.Point(296, 128)
        Me.cbIAT.Name = "cbIAT"
        Me.cbIAT.Size = New System.Drawing.Size(112, 16)
        Me.cbIAT.TabIndex = 31
        Me.cbIAT.Text = "IAT"
        '
        'cbCDT
        '
        Me.cbCDT.Location = New System.Drawing.Point(296, 144)
        Me.cbCDT.Name = "cbCDT"
        Me.cbCDT.Size = New System.Drawing.Size(112, 16)
        Me.cbCDT.TabIndex = 32
        Me.cbCDT.Text = "CDT"
        '
        'cbMAP
        '
        Me.cbMAP.Location = New System.Drawing.Point(296, 80)
        Me.cbMAP.Name = "cbMAP"
        Me.cbMAP.Size = New System.Drawing.Size(112, 16)
        Me.cbMAP.TabIndex = 35
        Me.cbMAP.Text = "MAP"
        '
        'cbOilT
        '
        Me.cbOilT.Location = New System.Drawing.Point(424, 48)
        Me.cbOilT.Name = "cbOilT"
        Me.cbOilT.Size = New System.Drawing.Size(104, 16)
        Me.cbOilT.TabIndex = 36
        Me.cbOilT.Text = "Oil Temp."
        '
        'cbOilP
        '
        Me.cbOilP.Location = New System.Drawing.Point(424, 64)
        Me.cbOilP.Name = "cbOilP"
        Me.cbOilP.Size = New System.Drawing.Size(104, 16)
        Me.cbOilP.TabIndex = 37
        Me.cbOilP.Text = "Oil Press."
        '
        'cbRPM
        '
        Me.cbRPM.Location = New System.Drawing.Point(296, 64)
        Me.cbRPM.Name = "cbRPM"
        Me.cbRPM.Size = New System.Drawing.Size(112, 16)
        Me.cbRPM.TabIndex = 38
        Me.cbRPM.Text = "RPM"
        '
        'cbAmps1
        '
        Me.cbAmps1.Location = New System.Drawing.Point(424, 144)
        Me.cbAmps1.Name = "cbAmps1"
        Me.cbAmps1.Size = New System.Drawing.Size(104, 16)
        Me.cbAmps1.TabIndex = 39
        Me.cbAmps1.Text = "Amps"
        '
        'cbAmps2
        '
        Me.cbAmps2.Location = New System.Drawing.Point(424, 160)
        Me.cbAmps2.Name = "cbAmps2"
        Me.cbAmps2.Size = New System.Drawing.Size(104, 16)
        Me.cbAmps2.TabIndex = 40
        Me.cbAmps2.Text = "Amps 2"
        '
        'cbVolts2
        '
        Me.cbVolts2.Location = New System.Drawing.Point(424, 208)
        Me.cbVolts2.Name = "cbVolts2"
        Me.cbVolts2.Size = New System.Drawing.Size(104, 16)
        Me.cbVolts2.TabIndex = 41
        Me.cbVolts2.Text = "Volts 2"
        '
        'cbFuelP
        '
        Me.cbFuelP.Location = New System.Drawing.Point(424, 96)
        Me.cbFuelP.Name = "cbFuelP"
        Me.cbFuelP.Size = New System.Drawing.Size(104, 16)
        Me.cbFuelP.TabIndex = 42
        Me.cbFuelP.Text = "Fuel Press."
        '
        'cbFuelFlow
        '
        Me.cbFuelFlow.Location = New System.Drawing.Point(424, 112)
        Me.cbFuelFlow.Name = "cbFuelFlow"
        Me.cbFuelFlow.Size = New System.Drawing.Size(104, 16)
        Me.cbFuelFlow.TabIndex = 43
        Me.cbFuelFlow.Text = "Fuel Flow"
        '
        'cbVolts1
        '
        Me.cbVolts1.Location = New System.Drawing.Point(424, 192)
        Me.cbVolts1.Name = "cbVolts1"
        Me.cbVolts1.Size = New System.Drawing.Size(104, 16)
        Me.cbVolts1.TabIndex = 44
        Me.cbVolts1.Text = "Volts"
        '
        'cbCHTEGT
        '
        Me.cbCHTEGT.Enabled = False
        Me.cbCHTEGT.Location = New System.Drawing.Point(296, 48)
        Me.cbCHTEGT.Name = "cbCHTEGT"
        Me.cbCHTEGT.Size = New System.Drawing.Size(112, 16)
        Me.cbCHTEGT.TabIndex = 45
        Me.cbCHTEGT.Text = "CHT/EGT Probes"
        '
        'cbTorquePSI
        '
        Me.cbTorquePSI.Location = New System.Drawing.Point(0, 84)
        Me.cbTorquePSI.Name = "cbTorquePSI"
        Me.cbTorquePSI.Size = New System.Drawing.Size(96, 16)
        Me.cbTorquePSI.TabIndex = 43
        Me.cbTorquePSI.Text = "Torque in PSI"
        Me.ToolTip1.SetToolTip(Me.cbTorquePSI, "Select Installed Data Collection Probes & Sensors Here")
        '
        'gbEngTemp
        '
        Me.gbEngTemp.Controls.Add(Me.rbEngTempInF)
        Me.gbEngTemp.Controls.Add(Me.rbEngTempInC)
        Me.gbEngTemp.Location = New System.Drawing.Point(272, 248)
        Me.gbEngTemp.Name = "gbEngTemp"
        Me.gbEngTemp.Size = New System.Drawing.Size(112, 48)
        Me.gbEngTemp.TabIndex = 46
        Me.gbEngTemp.TabStop = False
        Me.gbEngTemp.Text = "Engine Temp"
        '
        'rbEngTempInF
        '
        Me.rbEngTempInF.Location = New System.Drawing.Point(64, 16)
        Me.rbEngTempInF.Name = "rbEngTempInF"
        Me.rbEngTempInF.Size = New System.Drawing.Size(40, 24)
        Me.rbEngTempInF.TabIndex = 1
        Me.rbEngTempInF.Text = "°F"
        '
        'rbEngTempInC
        '
        Me.rbEngTempInC.Location = New System.Drawing.Point(16, 16)
        Me.rbEngTempInC.Name = "rbEngTempInC"
        Me.rbEngTempInC.Size = New System.Drawing.Size(40, 24)
        Me.rbEngTempInC.TabIndex = 0
        Me.rbEngTempInC.Text = "°C"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbOatF)
        Me.GroupBox2.Controls.Add(Me.rbOatC)
        Me.GroupBox2.Location = New System.Drawing.Point(408, 248)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(112, 48)
        Me.GroupBox2.TabIndex = 47
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "OAT"
        '
        'rbOatF
        '
        Me.rbOatF.Location = New System.Drawing.Point(64, 16)
        Me.rbOatF.Name = "rbOatF"
        Me.rbOatF.Size = New System.Drawing.Size(40, 24)
        Me.rbOatF.TabIndex = 1
        Me.rbOatF.Text = "°F"
        '
        'rbOatC
        '
        Me.rbOatC.Location = New System.Drawing.Point(16, 16)
        Me.rbOatC.Name = "rbOatC"
        Me.rbOatC.Size = New System.Drawing.Size(40, 24)
        Me.rbOatC.TabIndex = 0
        Me.rbOatC.Text = "°C"
        '
        'Turb_Panel
        '
        Me.Turb_Panel.Controls.Add(Me.cbTorquePSI)
        Me.Turb_Panel.Controls.Add(Me.cbN2)
        Me.Turb_Panel.Controls.Add(Me.cbN1)
        Me.Turb_Panel.Controls.Add(Me.cbTorque)
        Me.Turb_Panel.Controls.Add(Me.cbITT)
        Me.Turb_Panel.Location = New System.Drawing.Point(288, 40)
        Me.Turb_Panel.Name = "Turb_Panel"
        Me.Turb_Panel.Size = New System.Drawing.Size(120, 184)
        Me.Turb_Panel.TabIndex = 48
        '
        'cbN2
        '
        Me.cbN2.Location = New System.Drawing.Point(0, 56)
        Me.cbN2.Name = "cbN2"
        Me.cbN2.Size = New System.Drawing.Size(104, 16)
        Me.cbN2.TabIndex = 40
        Me.cbN2.Text = "Np Prop"
        '
        'cbN1
        '
        Me.cbN1.Location = New System.Drawing.Point(0, 40)
        Me.cbN1.Name = "cbN1"
        Me.cbN1.Size = New System.Drawing.Size(104, 16)
        Me.cbN1.TabIndex = 39
        Me.cbN1.Text = "Ng"
        '
        'cbTorque
        '
        Me.cbTorque.Location = New System.Drawing.Point(0, 24)
        Me.cbTorque.Name = "cbTorque"
        Me.cbTorque.Size = New System.Drawing.Size(104, 16)
        Me.cbTorque.TabIndex = 38
        Me.cbTorque.Text = "Torque"
        '
        'cbITT
        '
        Me.cbITT.Location = New System.Drawing.Point(0, 8)
        Me.cbITT.Name = "cbITT"
        Me.cbITT.Size = New System.Drawing.Size(104, 16)
        Me.cbITT.TabIndex = 37
        Me.cbITT.Text = "ITT"
        '
        'cbTIT2
        '
        Me.cbTIT2.Location = New System.Drawing.Point(296, 112)
        Me.cbTIT2.Name = "cbTIT2"
        Me.cbTIT2.Size = New System.Drawing.Size(112, 16)
        Me.cbTIT2.TabIndex = 49
        Me.cbTIT2.Text = "TIT 2"
        '
        'WizProbes
        '
        Me.Controls.Add(Me.cbTIT2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cbDiesel)
        Me.Controls.Add(Me.cbTIT)
        Me.Controls.Add(Me.cbIAT)
        Me.Controls.Add(Me.cbCDT)
        Me.Controls.Add(Me.cbMAP)
        Me.Controls.Add(Me.cbOilT)
        Me.Controls.Add(Me.cbOilP)
        Me.Controls.Add(Me.cbRPM)
        Me.Controls.Add(Me.cbAmps1)
        Me.Controls.Add(Me.cbAmps2)
        Me.Controls.Add(Me.cbVolts2)
        Me.Controls.Add(Me.cbFuelP)
        Me.Controls.Add(Me.cbFuelFlow)
        Me.Controls.Add(Me.cbVolts1)
        Me.Controls.Add(Me.cbCHTEGT)
        Me.Controls.Add(Me.gbEngTemp)
        Me.Controls.Add(Me.Turb_Panel)
        Me.Name = "WizProbes"
        Me.Title = "Probes / Options"
        Me.Controls.SetChildIndex(Me.Turb_Panel, 0)
        Me.Controls.SetChildIndex(Me.gbEngTemp, 0)
        Me.Controls.SetChildIndex(Me.Picture, 0)
        Me.Controls.SetChildIndex(Me.lblTitle, 0)
        Me.Controls.SetChildIndex(Me.cbCHTEGT, 0)
        Me.Controls.SetChildIndex(Me.cbVolts1, 0)
        Me.Controls.SetChildIndex(Me.cbFuelFlow, 0)
        Me.Controls.SetChildIndex(Me.cbFuelP, 0)
        Me.Controls.SetChildIndex(Me.cbVolts2, 0)
        Me.Controls.SetChildIndex(Me.cbAmps2, 0)
        Me.Controls.SetChildIndex(Me.cbAmps1, 0)
        Me.Controls.SetChildIndex(Me.cbRPM, 0)
        Me.Controls.SetChildIndex(Me.cbOilP, 0)
        Me.Controls.SetChildIndex(Me.cbOilT, 0)
        Me.Controls.SetChildIndex(Me.cbMAP, 0)
        Me.Controls.SetChildIndex(Me.cbCDT, 0)
        Me.Controls.SetChildIndex(Me.cbIAT, 0)
        Me.Controls.SetChildIndex(Me.cbTIT, 0)
        Me.Controls.SetChildIndex(Me.cbDiesel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.cbTIT2, 0)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbEngTemp.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Turb_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
