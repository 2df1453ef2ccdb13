Imports EzBase
Imports GMS.Instruments
Imports Instruments.Gauges
Imports WizardPanel.ConversionFunctions

Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

    Public Sub New()
        Bands = New Double() {0.0, 10.0, 20.0, 80.0, 90.0, 100.0}
        GaugeColors = New System.Drawing.Color() {System.Drawing.Color.Red, System.Drawing.Color.Yellow, System.Drawing.Color.Lime, System.Drawing.Color.Yellow, System.Drawing.Color.Red, System.Drawing.Color.Red}
        CANNOT_MODIFY = "This gauge is a primary instrument and may not be modified."
        Initialized = False
        InitDetail = True
        GaugeChanged = False
        m_NeedPreview = False
        m_LoadingData = False
        ScaleChangeMsgDisplayed = False
        InitializeComponent()
        Initialized = True
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GaugeArray = New System.Windows.Forms.Panel
        Me.TurbineArray = New System.Windows.Forms.Panel
        Me.GaugeDetail = New System.Windows.Forms.Panel
        Me.RPMZoom = New System.Windows.Forms.Panel
        Me.MAPZoom = New System.Windows.Forms.Panel
        Me.RPM = New GMS.Instruments.AGauge.AGauge
        Me.MAP = New GMS.Instruments.AGauge.AGauge
        Me.EGTScale = New GMS.Instruments.LGauge.LGauge
        Me.lblEGTMin = New System.Windows.Forms.Label
        Me.lblEGTRedline = New System.Windows.Forms.Label
        Me.lblTIT = New System.Windows.Forms.Label
        Me.CHTScale = New GMS.Instruments.LGauge.LGauge
        Me.lblCHTRedline = New System.Windows.Forms.Label
        Me.lblOAT = New System.Windows.Forms.Label
        Me.Gauge0 = New GMS.Instruments.LGauge.LGauge
        Me.Value0 = New System.Windows.Forms.Label
        Me.NoGauge0 = New System.Windows.Forms.Panel
        Me.Gauge1 = New GMS.Instruments.LGauge.LGauge
        Me.Value1 = New System.Windows.Forms.Label
        Me.NoGauge1 = New System.Windows.Forms.Panel
        Me.Gauge2 = New GMS.Instruments.LGauge.LGauge
        Me.Value2 = New System.Windows.Forms.Label
        Me.NoGauge2 = New System.Windows.Forms.Panel
        Me.Gauge3 = New GMS.Instruments.LGauge.LGauge
        Me.Value3 = New System.Windows.Forms.Label
        Me.NoGauge3 = New System.Windows.Forms.Panel
        Me.Gauge4 = New GMS.Instruments.LGauge.LGauge
        Me.Value4 = New System.Windows.Forms.Label
        Me.NoGauge4 = New System.Windows.Forms.Panel
        Me.Gauge5 = New GMS.Instruments.LGauge.LGauge
        Me.Value5 = New System.Windows.Forms.Label
        Me.NoGauge5 = New System.Windows.Forms.Panel
        Me.Gauge6 = New GMS.Instruments.LGauge.LGauge
        Me.Value6 = New System.Windows.Forms.Label
        Me.NoGauge6 = New System.Windows.Forms.Panel
        Me.Gauge7 = New GMS.Instruments.LGauge.LGauge
        Me.Value7 = New System.Windows.Forms.Label
        Me.NoGauge7 = New System.Windows.Forms.Panel
        Me.Gauge8 = New GMS.Instruments.LGauge.LGauge
        Me.Value8 = New System.Windows.Forms.Label
        Me.NoGauge8 = New System.Windows.Forms.Panel
        Me.lblFuelQty = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lbGauges = New System.Windows.Forms.ListBox
        Me.btnDefaults = New System.Windows.Forms.Button
        Me.TG00 = New GMS.Instruments.LGauge.LGauge
        Me.TG00Val = New System.Windows.Forms.Label
        Me.TG01 = New GMS.Instruments.LGauge.LGauge
        Me.TG01Val = New System.Windows.Forms.Label
        Me.TG02 = New GMS.Instruments.LGauge.LGauge
        Me.TG02Val = New System.Windows.Forms.Label
        Me.TG03 = New GMS.Instruments.LGauge.LGauge
        Me.TG03Val = New System.Windows.Forms.Label
        Me.TG04 = New GMS.Instruments.LGauge.LGauge
        Me.TG04Val = New System.Windows.Forms.Label
        Me.TG05 = New GMS.Instruments.LGauge.LGauge
        Me.TG05Val = New System.Windows.Forms.Label
        Me.TG06 = New GMS.Instruments.LGauge.LGauge
        Me.TG06Val = New System.Windows.Forms.Label
        Me.TG07 = New GMS.Instruments.LGauge.LGauge
        Me.TG07Val = New System.Windows.Forms.Label
        Me.TG08 = New GMS.Instruments.LGauge.LGauge
        Me.TG08Val = New System.Windows.Forms.Label
        Me.TG09 = New GMS.Instruments.LGauge.LGauge
        Me.TG09Val = New System.Windows.Forms.Label
        Me.TG10 = New GMS.Instruments.LGauge.LGauge
        Me.TG10Val = New System.Windows.Forms.Label
        Me.TG11 = New GMS.Instruments.LGauge.LGauge
        Me.TG11Val = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lbTGauges = New System.Windows.Forms.ListBox
        Me.lblOATGauge = New System.Windows.Forms.Label
        Me.btnTurbineDefaults = New System.Windows.Forms.Button
        Me.Gauge = New GMS.Instruments.LGauge.LGauge
        Me.lblUnits = New System.Windows.Forms.Label
        Me.gbGaugeBands = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.BandCnt = New System.Windows.Forms.NumericUpDown
        Me.lbl1 = New System.Windows.Forms.Label
        Me.Band1 = New WizardPanel.LimitCtl
        Me.lbl2 = New System.Windows.Forms.Label
        Me.Band2 = New WizardPanel.LimitCtl
        Me.lbl3 = New System.Windows.Forms.Label
        Me.Band3 = New WizardPanel.LimitCtl
        Me.lbl4 = New System.Windows.Forms.Label
        Me.Band4 = New WizardPanel.LimitCtl
        Me.lbl5 = New System.Windows.Forms.Label
        Me.Band5 = New WizardPanel.LimitCtl
        Me.Label1 = New System.Windows.Forms.Label
        Me.GaugeMax = New System.Windows.Forms.NumericUpDown
        Me.lblHighAlarm = New System.Windows.Forms.Label
        Me.HighAlarm = New System.Windows.Forms.NumericUpDown
        Me.lblLowAlarm = New System.Windows.Forms.Label
        Me.LowAlarm = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.GaugeMin = New System.Windows.Forms.NumericUpDown
        Me.OATPanel = New System.Windows.Forms.Panel
        Me.rbOAT_In_F = New System.Windows.Forms.RadioButton
        Me.rbOAT_In_C = New System.Windows.Forms.RadioButton
        Me.AmpsPanel = New System.Windows.Forms.Panel
        Me.AmpsGaugeType = New System.Windows.Forms.GroupBox
        Me.AmpsLoad = New System.Windows.Forms.RadioButton
        Me.AmpsCharge = New System.Windows.Forms.RadioButton
        Me.VoltsPanel = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rb12Volt = New System.Windows.Forms.RadioButton
        Me.rb24Volt = New System.Windows.Forms.RadioButton
        Me.lblTITDetail = New System.Windows.Forms.Label
        Me.btnPreview = New System.Windows.Forms.Button
        Me.Unzoom = New System.Windows.Forms.Button
        Me.btnGaugeDefaults = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pnlRPMOptions = New System.Windows.Forms.Panel
        Me.RPMRG = New System.Windows.Forms.RadioButton
        Me.RPMRYG = New System.Windows.Forms.RadioButton
        Me.RPMRGRG = New System.Windows.Forms.RadioButton
        Me.RPMRYGRG = New System.Windows.Forms.RadioButton
        Me.RPMGauge = New GMS.Instruments.AGauge.AGauge
        Me.gbRPMBands = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.RPMBandCnt = New System.Windows.Forms.NumericUpDown
        Me.lblRPMBand1 = New System.Windows.Forms.Label
        Me.RPMBand1 = New WizardPanel.LimitCtl
        Me.lblRPMBand2 = New System.Windows.Forms.Label
        Me.RPMBand2 = New WizardPanel.LimitCtl
        Me.lblRPMBand3 = New System.Windows.Forms.Label
        Me.RPMBand3 = New WizardPanel.LimitCtl
        Me.lblRPMBand4 = New System.Windows.Forms.Label
        Me.RPMBand4 = New WizardPanel.LimitCtl
        Me.lblRPMBand5 = New System.Windows.Forms.Label
        Me.RPMBand5 = New WizardPanel.LimitCtl
        Me.Label5 = New System.Windows.Forms.Label
        Me.RPMMax = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.RPMHiAlarm = New System.Windows.Forms.NumericUpDown
        Me.btnPreviewRPM = New System.Windows.Forms.Button
        Me.RPMUnzoom = New System.Windows.Forms.Button
        Me.btnDefaultRPM = New System.Windows.Forms.Button
        Me.btnRPMCancel = New System.Windows.Forms.Button
        Me.MapGauge = New GMS.Instruments.AGauge.AGauge
        Me.gbMAPBands = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.MapBandCnt = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.MAPBand1 = New WizardPanel.LimitCtl
        Me.Label37 = New System.Windows.Forms.Label
        Me.MAPBand2 = New WizardPanel.LimitCtl
        Me.lblMapBand3 = New System.Windows.Forms.Label
        Me.MAPBand3 = New WizardPanel.LimitCtl
        Me.lblMapBand4 = New System.Windows.Forms.Label
        Me.MAPBand4 = New WizardPanel.LimitCtl
        Me.lblMapBand5 = New System.Windows.Forms.Label
        Me.MAPBand5 = New WizardPanel.LimitCtl
        Me.Label7 = New System.Windows.Forms.Label
        Me.MapMax = New System.Windows.Forms.NumericUpDown
        Me.lblHiMapAlarm = New System.Windows.Forms.Label
        Me.MapHiAlarm = New System.Windows.Forms.NumericUpDown
        Me.lblMapLoAlarm = New System.Windows.Forms.Label
        Me.MapLoAlarm = New System.Windows.Forms.NumericUpDown
        Me.lblMapMin = New System.Windows.Forms.Label
        Me.MapMin = New System.Windows.Forms.NumericUpDown
        Me.btnPreviewMAP = New System.Windows.Forms.Button
        Me.MapUnzoom = New System.Windows.Forms.Button
        Me.btnMAPDefaults = New System.Windows.Forms.Button
        Me.btnMAPCancel = New System.Windows.Forms.Button
        Me.LinearScale1 = New GMS.Instruments.LGauge.LinearScale
        Me.LZoomBand1 = New GMS.Instruments.LGauge.Band
        Me.LinearTick1 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick2 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearNeedle1 = New GMS.Instruments.LGauge.LinearNeedle
        Me.Caption1 = New GMS.Instruments.Common.Caption
        Me.LinearScale2 = New GMS.Instruments.LGauge.LinearScale
        Me.Band6 = New GMS.Instruments.LGauge.Band
        Me.LinearTick11 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick12 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption5 = New GMS.Instruments.Common.Caption
        Me.LinearScale3 = New GMS.Instruments.LGauge.LinearScale
        Me.Band7 = New GMS.Instruments.LGauge.Band
        Me.LinearTick3 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick4 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption6 = New GMS.Instruments.Common.Caption
        Me.LinearScale4 = New GMS.Instruments.LGauge.LinearScale
        Me.Band8 = New GMS.Instruments.LGauge.Band
        Me.LinearTick5 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick6 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption7 = New GMS.Instruments.Common.Caption
        Me.LinearScale5 = New GMS.Instruments.LGauge.LinearScale
        Me.Band9 = New GMS.Instruments.LGauge.Band
        Me.LinearTick9 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick10 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption8 = New GMS.Instruments.Common.Caption
        Me.LinearScale6 = New GMS.Instruments.LGauge.LinearScale
        Me.Band10 = New GMS.Instruments.LGauge.Band
        Me.LinearTick7 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick8 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption9 = New GMS.Instruments.Common.Caption
        Me.LinearScale7 = New GMS.Instruments.LGauge.LinearScale
        Me.Band11 = New GMS.Instruments.LGauge.Band
        Me.LinearTick13 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick14 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption10 = New GMS.Instruments.Common.Caption
        Me.LinearScale8 = New GMS.Instruments.LGauge.LinearScale
        Me.Band12 = New GMS.Instruments.LGauge.Band
        Me.LinearTick15 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick16 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption11 = New GMS.Instruments.Common.Caption
        Me.LinearScale9 = New GMS.Instruments.LGauge.LinearScale
        Me.Band13 = New GMS.Instruments.LGauge.Band
        Me.LinearTick17 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick18 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption12 = New GMS.Instruments.Common.Caption
        Me.LinearScale10 = New GMS.Instruments.LGauge.LinearScale
        Me.Band14 = New GMS.Instruments.LGauge.Band
        Me.LinearTick19 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick20 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption13 = New GMS.Instruments.Common.Caption
        Me.LinearScale11 = New GMS.Instruments.LGauge.LinearScale
        Me.Band15 = New GMS.Instruments.LGauge.Band
        Me.LinearTick21 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick22 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption14 = New GMS.Instruments.Common.Caption
        Me.LinearScale12 = New GMS.Instruments.LGauge.LinearScale
        Me.Band16 = New GMS.Instruments.LGauge.Band
        Me.LinearTick23 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick24 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption15 = New GMS.Instruments.Common.Caption
        Me.LinearScale13 = New GMS.Instruments.LGauge.LinearScale
        Me.Band17 = New GMS.Instruments.LGauge.Band
        Me.LinearTick25 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick26 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption16 = New GMS.Instruments.Common.Caption
        Me.LinearScale14 = New GMS.Instruments.LGauge.LinearScale
        Me.Band18 = New GMS.Instruments.LGauge.Band
        Me.LinearTick39 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick48 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption17 = New GMS.Instruments.Common.Caption
        Me.LinearScale15 = New GMS.Instruments.LGauge.LinearScale
        Me.Band19 = New GMS.Instruments.LGauge.Band
        Me.LinearTick37 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick38 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption18 = New GMS.Instruments.Common.Caption
        Me.LinearScale16 = New GMS.Instruments.LGauge.LinearScale
        Me.Band20 = New GMS.Instruments.LGauge.Band
        Me.LinearTick35 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick36 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption19 = New GMS.Instruments.Common.Caption
        Me.LinearScale17 = New GMS.Instruments.LGauge.LinearScale
        Me.Band21 = New GMS.Instruments.LGauge.Band
        Me.LinearTick29 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick34 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption20 = New GMS.Instruments.Common.Caption
        Me.LinearScale18 = New GMS.Instruments.LGauge.LinearScale
        Me.Band22 = New GMS.Instruments.LGauge.Band
        Me.LinearTick32 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick33 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption21 = New GMS.Instruments.Common.Caption
        Me.LinearScale19 = New GMS.Instruments.LGauge.LinearScale
        Me.Band23 = New GMS.Instruments.LGauge.Band
        Me.LinearTick27 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick28 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption22 = New GMS.Instruments.Common.Caption
        Me.LinearScale21 = New GMS.Instruments.LGauge.LinearScale
        Me.Band24 = New GMS.Instruments.LGauge.Band
        Me.LinearTick41 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick46 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption23 = New GMS.Instruments.Common.Caption
        Me.LinearScale22 = New GMS.Instruments.LGauge.LinearScale
        Me.Band25 = New GMS.Instruments.LGauge.Band
        Me.LinearTick40 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick47 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption24 = New GMS.Instruments.Common.Caption
        Me.LinearScale23 = New GMS.Instruments.LGauge.LinearScale
        Me.Band26 = New GMS.Instruments.LGauge.Band
        Me.LinearTick42 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick43 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption25 = New GMS.Instruments.Common.Caption
        Me.LinearScale24 = New GMS.Instruments.LGauge.LinearScale
        Me.Band27 = New GMS.Instruments.LGauge.Band
        Me.LinearTick44 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick45 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption26 = New GMS.Instruments.Common.Caption
        Me.LG0Scale = New GMS.Instruments.LGauge.LinearScale
        Me.Band28 = New GMS.Instruments.LGauge.Band
        Me.LinearTick30 = New GMS.Instruments.LGauge.LinearTick
        Me.LinearTick31 = New GMS.Instruments.LGauge.LinearTick
        Me.Caption27 = New GMS.Instruments.Common.Caption
        Me.AngularScale2 = New GMS.Instruments.AGauge.AngularScale
        Me.Annular1 = New GMS.Instruments.Common.Annular
        Me.AngularTick1 = New GMS.Instruments.Common.AngularTick
        Me.AngularTick3 = New GMS.Instruments.Common.AngularTick
        Me.Needle2 = New GMS.Instruments.AGauge.Needle
        Me.Caption2 = New GMS.Instruments.Common.Caption
        Me.AngularScale4 = New GMS.Instruments.AGauge.AngularScale
        Me.Annular2 = New GMS.Instruments.Common.Annular
        Me.AngularTick4 = New GMS.Instruments.Common.AngularTick
        Me.AngularTick5 = New GMS.Instruments.Common.AngularTick
        Me.Needle4 = New GMS.Instruments.AGauge.Needle
        Me.Caption3 = New GMS.Instruments.Common.Caption
        Me.RPMZoomScale = New GMS.Instruments.AGauge.AngularScale
        Me.RPMZoomA1 = New GMS.Instruments.Common.Annular
        Me.RPMZoomMajTicks = New GMS.Instruments.Common.AngularTick
        Me.RPMZoomMinTicks = New GMS.Instruments.Common.AngularTick
        Me.RPMZoomNeedle = New GMS.Instruments.AGauge.Needle
        Me.RPMZoomCaption = New GMS.Instruments.Common.Caption
        Me.AngularScale5 = New GMS.Instruments.AGauge.AngularScale
        Me.Annular3 = New GMS.Instruments.Common.Annular
        Me.AngularTick6 = New GMS.Instruments.Common.AngularTick
        Me.AngularTick7 = New GMS.Instruments.Common.AngularTick
        Me.Needle5 = New GMS.Instruments.AGauge.Needle
        Me.Caption4 = New GMS.Instruments.Common.Caption
        Me.GaugeArray.SuspendLayout()
        Me.TurbineArray.SuspendLayout()
        Me.GaugeDetail.SuspendLayout()
        Me.RPMZoom.SuspendLayout()
        Me.MAPZoom.SuspendLayout()
        Me.gbGaugeBands.SuspendLayout()
        Me.OATPanel.SuspendLayout()
        Me.AmpsPanel.SuspendLayout()
        Me.AmpsGaugeType.SuspendLayout()
        Me.VoltsPanel.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnlRPMOptions.SuspendLayout()
        Me.gbRPMBands.SuspendLayout()
        Me.gbMAPBands.SuspendLayout()
        CType(Me.BandCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GaugeMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HighAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GaugeMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPMBandCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPMMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPMHiAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapBandCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapHiAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapLoAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GaugeArray
        '
        Me.GaugeArray.BackColor = System.Drawing.Color.Black
        Me.GaugeArray.Controls.Add(Me.RPM)
        Me.GaugeArray.Controls.Add(Me.MAP)
        Me.GaugeArray.Controls.Add(Me.EGTScale)
        Me.GaugeArray.Controls.Add(Me.lblEGTMin)
        Me.GaugeArray.Controls.Add(Me.lblEGTRedline)
        Me.GaugeArray.Controls.Add(Me.lblTIT)
        Me.GaugeArray.Controls.Add(Me.CHTScale)
        Me.GaugeArray.Controls.Add(Me.lblCHTRedline)
        Me.GaugeArray.Controls.Add(Me.lblOAT)
        Me.GaugeArray.Controls.Add(Me.Gauge0)
        Me.GaugeArray.Controls.Add(Me.Value0)
        Me.GaugeArray.Controls.Add(Me.NoGauge0)
        Me.GaugeArray.Controls.Add(Me.Gauge1)
        Me.GaugeArray.Controls.Add(Me.Value1)
        Me.GaugeArray.Controls.Add(Me.NoGauge1)
        Me.GaugeArray.Controls.Add(Me.Gauge2)
        Me.GaugeArray.Controls.Add(Me.Value2)
        Me.GaugeArray.Controls.Add(Me.NoGauge2)
        Me.GaugeArray.Controls.Add(Me.Gauge3)
        Me.GaugeArray.Controls.Add(Me.Value3)
        Me.GaugeArray.Controls.Add(Me.NoGauge3)
        Me.GaugeArray.Controls.Add(Me.Gauge4)
        Me.GaugeArray.Controls.Add(Me.Value4)
        Me.GaugeArray.Controls.Add(Me.NoGauge4)
        Me.GaugeArray.Controls.Add(Me.Gauge5)
        Me.GaugeArray.Controls.Add(Me.Value5)
        Me.GaugeArray.Controls.Add(Me.NoGauge5)
        Me.GaugeArray.Controls.Add(Me.Gauge6)
        Me.GaugeArray.Controls.Add(Me.Value6)
        Me.GaugeArray.Controls.Add(Me.NoGauge6)
        Me.GaugeArray.Controls.Add(Me.Gauge7)
        Me.GaugeArray.Controls.Add(Me.Value7)
        Me.GaugeArray.Controls.Add(Me.NoGauge7)
        Me.GaugeArray.Controls.Add(Me.Gauge8)
        Me.GaugeArray.Controls.Add(Me.Value8)
        Me.GaugeArray.Controls.Add(Me.NoGauge8)
        Me.GaugeArray.Controls.Add(Me.lblFuelQty)
        Me.GaugeArray.Controls.Add(Me.Label31)
        Me.GaugeArray.Controls.Add(Me.lbGauges)
        Me.GaugeArray.Controls.Add(Me.btnDefaults)
        Me.GaugeArray.Location = New System.Drawing.Point(0, 0)
        Me.GaugeArray.Name = "GaugeArray"
        Me.GaugeArray.Size = New System.Drawing.Size(536, 304)
        Me.GaugeArray.TabIndex = 0
        '
        'TurbineArray
        '
        Me.TurbineArray.BackColor = System.Drawing.Color.Black
        Me.TurbineArray.Controls.Add(Me.TG00)
        Me.TurbineArray.Controls.Add(Me.TG00Val)
        Me.TurbineArray.Controls.Add(Me.TG01)
        Me.TurbineArray.Controls.Add(Me.TG01Val)
        Me.TurbineArray.Controls.Add(Me.TG02)
        Me.TurbineArray.Controls.Add(Me.TG02Val)
        Me.TurbineArray.Controls.Add(Me.TG03)
        Me.TurbineArray.Controls.Add(Me.TG03Val)
        Me.TurbineArray.Controls.Add(Me.TG04)
        Me.TurbineArray.Controls.Add(Me.TG04Val)
        Me.TurbineArray.Controls.Add(Me.TG05)
        Me.TurbineArray.Controls.Add(Me.TG05Val)
        Me.TurbineArray.Controls.Add(Me.TG06)
        Me.TurbineArray.Controls.Add(Me.TG06Val)
        Me.TurbineArray.Controls.Add(Me.TG07)
        Me.TurbineArray.Controls.Add(Me.TG07Val)
        Me.TurbineArray.Controls.Add(Me.TG08)
        Me.TurbineArray.Controls.Add(Me.TG08Val)
        Me.TurbineArray.Controls.Add(Me.TG09)
        Me.TurbineArray.Controls.Add(Me.TG09Val)
        Me.TurbineArray.Controls.Add(Me.TG10)
        Me.TurbineArray.Controls.Add(Me.TG10Val)
        Me.TurbineArray.Controls.Add(Me.TG11)
        Me.TurbineArray.Controls.Add(Me.TG11Val)
        Me.TurbineArray.Controls.Add(Me.Label32)
        Me.TurbineArray.Controls.Add(Me.lbTGauges)
        Me.TurbineArray.Controls.Add(Me.lblOATGauge)
        Me.TurbineArray.Controls.Add(Me.btnTurbineDefaults)
        Me.TurbineArray.Location = New System.Drawing.Point(0, 0)
        Me.TurbineArray.Name = "TurbineArray"
        Me.TurbineArray.Size = New System.Drawing.Size(536, 304)
        Me.TurbineArray.TabIndex = 1
        '
        'GaugeDetail
        '
        Me.GaugeDetail.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GaugeDetail.Controls.Add(Me.Gauge)
        Me.GaugeDetail.Controls.Add(Me.lblUnits)
        Me.GaugeDetail.Controls.Add(Me.gbGaugeBands)
        Me.GaugeDetail.Controls.Add(Me.Label1)
        Me.GaugeDetail.Controls.Add(Me.GaugeMax)
        Me.GaugeDetail.Controls.Add(Me.lblHighAlarm)
        Me.GaugeDetail.Controls.Add(Me.HighAlarm)
        Me.GaugeDetail.Controls.Add(Me.lblLowAlarm)
        Me.GaugeDetail.Controls.Add(Me.LowAlarm)
        Me.GaugeDetail.Controls.Add(Me.Label2)
        Me.GaugeDetail.Controls.Add(Me.GaugeMin)
        Me.GaugeDetail.Controls.Add(Me.OATPanel)
        Me.GaugeDetail.Controls.Add(Me.AmpsPanel)
        Me.GaugeDetail.Controls.Add(Me.VoltsPanel)
        Me.GaugeDetail.Controls.Add(Me.lblTITDetail)
        Me.GaugeDetail.Controls.Add(Me.btnPreview)
        Me.GaugeDetail.Controls.Add(Me.Unzoom)
        Me.GaugeDetail.Controls.Add(Me.btnGaugeDefaults)
        Me.GaugeDetail.Controls.Add(Me.btnCancel)
        Me.GaugeDetail.Location = New System.Drawing.Point(0, 0)
        Me.GaugeDetail.Name = "GaugeDetail"
        Me.GaugeDetail.Size = New System.Drawing.Size(536, 304)
        Me.GaugeDetail.TabIndex = 2
        '
        'RPMZoom
        '
        Me.RPMZoom.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RPMZoom.Controls.Add(Me.pnlRPMOptions)
        Me.RPMZoom.Controls.Add(Me.RPMGauge)
        Me.RPMZoom.Controls.Add(Me.gbRPMBands)
        Me.RPMZoom.Controls.Add(Me.Label5)
        Me.RPMZoom.Controls.Add(Me.RPMMax)
        Me.RPMZoom.Controls.Add(Me.Label6)
        Me.RPMZoom.Controls.Add(Me.RPMHiAlarm)
        Me.RPMZoom.Controls.Add(Me.btnPreviewRPM)
        Me.RPMZoom.Controls.Add(Me.RPMUnzoom)
        Me.RPMZoom.Controls.Add(Me.btnDefaultRPM)
        Me.RPMZoom.Controls.Add(Me.btnRPMCancel)
        Me.RPMZoom.Location = New System.Drawing.Point(0, 0)
        Me.RPMZoom.Name = "RPMZoom"
        Me.RPMZoom.Size = New System.Drawing.Size(536, 304)
        Me.RPMZoom.TabIndex = 3
        '
        'MAPZoom
        '
        Me.MAPZoom.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MAPZoom.Controls.Add(Me.MapGauge)
        Me.MAPZoom.Controls.Add(Me.gbMAPBands)
        Me.MAPZoom.Controls.Add(Me.Label7)
        Me.MAPZoom.Controls.Add(Me.MapMax)
        Me.MAPZoom.Controls.Add(Me.lblHiMapAlarm)
        Me.MAPZoom.Controls.Add(Me.MapHiAlarm)
        Me.MAPZoom.Controls.Add(Me.lblMapLoAlarm)
        Me.MAPZoom.Controls.Add(Me.MapLoAlarm)
        Me.MAPZoom.Controls.Add(Me.lblMapMin)
        Me.MAPZoom.Controls.Add(Me.MapMin)
        Me.MAPZoom.Controls.Add(Me.btnPreviewMAP)
        Me.MAPZoom.Controls.Add(Me.MapUnzoom)
        Me.MAPZoom.Controls.Add(Me.btnMAPDefaults)
        Me.MAPZoom.Controls.Add(Me.btnMAPCancel)
        Me.MAPZoom.Location = New System.Drawing.Point(0, 0)
        Me.MAPZoom.Name = "MAPZoom"
        Me.MAPZoom.Size = New System.Drawing.Size(536, 304)
        Me.MAPZoom.TabIndex = 4
        '
        'RPM
        '
        Me.RPM.Location = New System.Drawing.Point(8, 4)
        Me.RPM.Name = "RPM"
        Me.RPM.Size = New System.Drawing.Size(104, 104)
        Me.RPM.TabIndex = 0
        Me.RPM.Tag = 9
        '
        'MAP
        '
        Me.MAP.Location = New System.Drawing.Point(120, 4)
        Me.MAP.Name = "MAP"
        Me.MAP.Size = New System.Drawing.Size(104, 104)
        Me.MAP.TabIndex = 1
        Me.MAP.Tag = 10
        '
        'EGTScale
        '
        Me.EGTScale.Location = New System.Drawing.Point(232, 2)
        Me.EGTScale.Name = "EGTScale"
        Me.EGTScale.Size = New System.Drawing.Size(96, 32)
        Me.EGTScale.TabIndex = 2
        Me.EGTScale.Tag = CType(GaugeIX.EGT, Integer)
        '
        'lblEGTMin
        '
        Me.lblEGTMin.ForeColor = System.Drawing.Color.White
        Me.lblEGTMin.Location = New System.Drawing.Point(232, 34)
        Me.lblEGTMin.Name = "lblEGTMin"
        Me.lblEGTMin.Size = New System.Drawing.Size(44, 16)
        Me.lblEGTMin.TabIndex = 3
        Me.lblEGTMin.Text = "0"
        '
        'lblEGTRedline
        '
        Me.lblEGTRedline.ForeColor = System.Drawing.Color.White
        Me.lblEGTRedline.Location = New System.Drawing.Point(284, 34)
        Me.lblEGTRedline.Name = "lblEGTRedline"
        Me.lblEGTRedline.Size = New System.Drawing.Size(44, 16)
        Me.lblEGTRedline.TabIndex = 4
        Me.lblEGTRedline.Text = "0"
        Me.lblEGTRedline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTIT
        '
        Me.lblTIT.ForeColor = System.Drawing.Color.White
        Me.lblTIT.Location = New System.Drawing.Point(232, 50)
        Me.lblTIT.Name = "lblTIT"
        Me.lblTIT.Size = New System.Drawing.Size(96, 16)
        Me.lblTIT.TabIndex = 5
        Me.lblTIT.Text = "TIT"
        Me.lblTIT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CHTScale
        '
        Me.CHTScale.Location = New System.Drawing.Point(232, 66)
        Me.CHTScale.Name = "CHTScale"
        Me.CHTScale.Size = New System.Drawing.Size(96, 32)
        Me.CHTScale.TabIndex = 6
        Me.CHTScale.Tag = CType(GaugeIX.CHT, Integer)
        '
        'lblCHTRedline
        '
        Me.lblCHTRedline.ForeColor = System.Drawing.Color.White
        Me.lblCHTRedline.Location = New System.Drawing.Point(284, 98)
        Me.lblCHTRedline.Name = "lblCHTRedline"
        Me.lblCHTRedline.Size = New System.Drawing.Size(44, 16)
        Me.lblCHTRedline.TabIndex = 7
        Me.lblCHTRedline.Text = "0"
        Me.lblCHTRedline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOAT
        '
        Me.lblOAT.ForeColor = System.Drawing.Color.White
        Me.lblOAT.Location = New System.Drawing.Point(8, 110)
        Me.lblOAT.Name = "lblOAT"
        Me.lblOAT.Size = New System.Drawing.Size(104, 16)
        Me.lblOAT.TabIndex = 8
        Me.lblOAT.Text = "OAT"
        '
        'Gauge0
        '
        Me.Gauge0.Location = New System.Drawing.Point(8, 128)
        Me.Gauge0.Name = "Gauge0"
        Me.Gauge0.Size = New System.Drawing.Size(104, 38)
        Me.Gauge0.TabIndex = 9
        Me.Gauge0.Tag = CType(GaugeIX.TANK1, Integer)
        '
        'Value0
        '
        Me.Value0.ForeColor = System.Drawing.Color.White
        Me.Value0.Location = New System.Drawing.Point(72, 166)
        Me.Value0.Name = "Value0"
        Me.Value0.Size = New System.Drawing.Size(40, 16)
        Me.Value0.TabIndex = 10
        Me.Value0.Text = "000"
        Me.Value0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge0
        '
        Me.NoGauge0.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge0.Location = New System.Drawing.Point(8, 128)
        Me.NoGauge0.Name = "NoGauge0"
        Me.NoGauge0.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge0.TabIndex = 11
        Me.NoGauge0.Tag = 0
        '
        'Gauge1
        '
        Me.Gauge1.Location = New System.Drawing.Point(116, 128)
        Me.Gauge1.Name = "Gauge1"
        Me.Gauge1.Size = New System.Drawing.Size(104, 38)
        Me.Gauge1.TabIndex = 12
        Me.Gauge1.Tag = CType(GaugeIX.TANK2, Integer)
        '
        'Value1
        '
        Me.Value1.ForeColor = System.Drawing.Color.White
        Me.Value1.Location = New System.Drawing.Point(180, 166)
        Me.Value1.Name = "Value1"
        Me.Value1.Size = New System.Drawing.Size(40, 16)
        Me.Value1.TabIndex = 13
        Me.Value1.Text = "000"
        Me.Value1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge1
        '
        Me.NoGauge1.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge1.Location = New System.Drawing.Point(116, 128)
        Me.NoGauge1.Name = "NoGauge1"
        Me.NoGauge1.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge1.TabIndex = 14
        Me.NoGauge1.Tag = 1
        '
        'Gauge2
        '
        Me.Gauge2.Location = New System.Drawing.Point(224, 128)
        Me.Gauge2.Name = "Gauge2"
        Me.Gauge2.Size = New System.Drawing.Size(104, 38)
        Me.Gauge2.TabIndex = 15
        Me.Gauge2.Tag = CType(GaugeIX.TANK3, Integer)
        '
        'Value2
        '
        Me.Value2.ForeColor = System.Drawing.Color.White
        Me.Value2.Location = New System.Drawing.Point(288, 166)
        Me.Value2.Name = "Value2"
        Me.Value2.Size = New System.Drawing.Size(40, 16)
        Me.Value2.TabIndex = 16
        Me.Value2.Text = "000"
        Me.Value2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge2
        '
        Me.NoGauge2.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge2.Location = New System.Drawing.Point(224, 128)
        Me.NoGauge2.Name = "NoGauge2"
        Me.NoGauge2.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge2.TabIndex = 17
        Me.NoGauge2.Tag = 2
        '
        'Gauge3
        '
        Me.Gauge3.Location = New System.Drawing.Point(8, 186)
        Me.Gauge3.Name = "Gauge3"
        Me.Gauge3.Size = New System.Drawing.Size(104, 38)
        Me.Gauge3.TabIndex = 18
        Me.Gauge3.Tag = CType(GaugeIX.TANK4, Integer)
        '
        'Value3
        '
        Me.Value3.ForeColor = System.Drawing.Color.White
        Me.Value3.Location = New System.Drawing.Point(72, 224)
        Me.Value3.Name = "Value3"
        Me.Value3.Size = New System.Drawing.Size(40, 16)
        Me.Value3.TabIndex = 19
        Me.Value3.Text = "000"
        Me.Value3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge3
        '
        Me.NoGauge3.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge3.Location = New System.Drawing.Point(8, 186)
        Me.NoGauge3.Name = "NoGauge3"
        Me.NoGauge3.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge3.TabIndex = 20
        Me.NoGauge3.Tag = 3
        '
        'Gauge4
        '
        Me.Gauge4.Location = New System.Drawing.Point(116, 186)
        Me.Gauge4.Name = "Gauge4"
        Me.Gauge4.Size = New System.Drawing.Size(104, 38)
        Me.Gauge4.TabIndex = 21
        Me.Gauge4.Tag = CType(GaugeIX.CMB, Integer)
        '
        'Value4
        '
        Me.Value4.ForeColor = System.Drawing.Color.White
        Me.Value4.Location = New System.Drawing.Point(180, 224)
        Me.Value4.Name = "Value4"
        Me.Value4.Size = New System.Drawing.Size(40, 16)
        Me.Value4.TabIndex = 22
        Me.Value4.Text = "000"
        Me.Value4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge4
        '
        Me.NoGauge4.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge4.Location = New System.Drawing.Point(116, 186)
        Me.NoGauge4.Name = "NoGauge4"
        Me.NoGauge4.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge4.TabIndex = 23
        Me.NoGauge4.Tag = 4
        '
        'Gauge5
        '
        Me.Gauge5.Location = New System.Drawing.Point(224, 186)
        Me.Gauge5.Name = "Gauge5"
        Me.Gauge5.Size = New System.Drawing.Size(104, 38)
        Me.Gauge5.TabIndex = 24
        Me.Gauge5.Tag = CType(GaugeIX.CDV, Integer)
        '
        'Value5
        '
        Me.Value5.ForeColor = System.Drawing.Color.White
        Me.Value5.Location = New System.Drawing.Point(288, 224)
        Me.Value5.Name = "Value5"
        Me.Value5.Size = New System.Drawing.Size(40, 16)
        Me.Value5.TabIndex = 25
        Me.Value5.Text = "000"
        Me.Value5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge5
        '
        Me.NoGauge5.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge5.Location = New System.Drawing.Point(224, 186)
        Me.NoGauge5.Name = "NoGauge5"
        Me.NoGauge5.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge5.TabIndex = 26
        Me.NoGauge5.Tag = 5
        '
        'Gauge6
        '
        Me.Gauge6.Location = New System.Drawing.Point(8, 244)
        Me.Gauge6.Name = "Gauge6"
        Me.Gauge6.Size = New System.Drawing.Size(104, 38)
        Me.Gauge6.TabIndex = 27
        Me.Gauge6.Tag = CType(GaugeIX.DISCRETES, Integer)
        '
        'Value6
        '
        Me.Value6.ForeColor = System.Drawing.Color.White
        Me.Value6.Location = New System.Drawing.Point(72, 282)
        Me.Value6.Name = "Value6"
        Me.Value6.Size = New System.Drawing.Size(40, 16)
        Me.Value6.TabIndex = 28
        Me.Value6.Text = "000"
        Me.Value6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge6
        '
        Me.NoGauge6.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge6.Location = New System.Drawing.Point(8, 244)
        Me.NoGauge6.Name = "NoGauge6"
        Me.NoGauge6.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge6.TabIndex = 29
        Me.NoGauge6.Tag = 6
        '
        'Gauge7
        '
        Me.Gauge7.Location = New System.Drawing.Point(116, 244)
        Me.Gauge7.Name = "Gauge7"
        Me.Gauge7.Size = New System.Drawing.Size(104, 38)
        Me.Gauge7.TabIndex = 30
        Me.Gauge7.Tag = CType(GaugeIX.TAKEOFF_CFG, Integer)
        '
        'Value7
        '
        Me.Value7.ForeColor = System.Drawing.Color.White
        Me.Value7.Location = New System.Drawing.Point(180, 282)
        Me.Value7.Name = "Value7"
        Me.Value7.Size = New System.Drawing.Size(40, 16)
        Me.Value7.TabIndex = 31
        Me.Value7.Text = "000"
        Me.Value7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge7
        '
        Me.NoGauge7.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge7.Location = New System.Drawing.Point(116, 244)
        Me.NoGauge7.Name = "NoGauge7"
        Me.NoGauge7.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge7.TabIndex = 32
        Me.NoGauge7.Tag = 7
        '
        'Gauge8
        '
        Me.Gauge8.Location = New System.Drawing.Point(224, 244)
        Me.Gauge8.Name = "Gauge8"
        Me.Gauge8.Size = New System.Drawing.Size(104, 38)
        Me.Gauge8.TabIndex = 33
        Me.Gauge8.Tag = CType(GaugeIX.ALARM_CFG, Integer)
        '
        'Value8
        '
        Me.Value8.ForeColor = System.Drawing.Color.White
        Me.Value8.Location = New System.Drawing.Point(288, 282)
        Me.Value8.Name = "Value8"
        Me.Value8.Size = New System.Drawing.Size(40, 16)
        Me.Value8.TabIndex = 34
        Me.Value8.Text = "000"
        Me.Value8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoGauge8
        '
        Me.NoGauge8.BackColor = System.Drawing.Color.DimGray
        Me.NoGauge8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoGauge8.Location = New System.Drawing.Point(224, 244)
        Me.NoGauge8.Name = "NoGauge8"
        Me.NoGauge8.Size = New System.Drawing.Size(104, 38)
        Me.NoGauge8.TabIndex = 35
        Me.NoGauge8.Tag = 8
        '
        'lblFuelQty
        '
        Me.lblFuelQty.ForeColor = System.Drawing.Color.White
        Me.lblFuelQty.Location = New System.Drawing.Point(116, 228)
        Me.lblFuelQty.Name = "lblFuelQty"
        Me.lblFuelQty.Size = New System.Drawing.Size(60, 16)
        Me.lblFuelQty.TabIndex = 36
        Me.lblFuelQty.Text = "FUEL QTY"
        '
        'Label31
        '
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(336, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(192, 30)
        Me.Label31.TabIndex = 37
        Me.Label31.Text = "Select a gauge, then click the position to show it in"
        '
        'lbGauges
        '
        Me.lbGauges.BackColor = System.Drawing.SystemColors.Window
        Me.lbGauges.Location = New System.Drawing.Point(336, 40)
        Me.lbGauges.Name = "lbGauges"
        Me.lbGauges.Size = New System.Drawing.Size(192, 225)
        Me.lbGauges.TabIndex = 38
        '
        'btnDefaults
        '
        Me.btnDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.btnDefaults.Location = New System.Drawing.Point(336, 272)
        Me.btnDefaults.Name = "btnDefaults"
        Me.btnDefaults.Size = New System.Drawing.Size(192, 24)
        Me.btnDefaults.TabIndex = 39
        Me.btnDefaults.Text = "Default Gauges"
        '
        'TG00
        '
        Me.TG00.Location = New System.Drawing.Point(8, 4)
        Me.TG00.Name = "TG00"
        Me.TG00.Size = New System.Drawing.Size(104, 54)
        Me.TG00.TabIndex = 0
        Me.TG00.Tag = CType(GaugeIX.TRIP_TOTAL0, Integer)
        '
        'TG00Val
        '
        Me.TG00Val.ForeColor = System.Drawing.Color.White
        Me.TG00Val.Location = New System.Drawing.Point(72, 58)
        Me.TG00Val.Name = "TG00Val"
        Me.TG00Val.Size = New System.Drawing.Size(40, 16)
        Me.TG00Val.TabIndex = 1
        Me.TG00Val.Text = "000"
        Me.TG00Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG01
        '
        Me.TG01.Location = New System.Drawing.Point(116, 4)
        Me.TG01.Name = "TG01"
        Me.TG01.Size = New System.Drawing.Size(104, 54)
        Me.TG01.TabIndex = 2
        Me.TG01.Tag = CType(GaugeIX.TRIP_TOTAL1, Integer)
        '
        'TG01Val
        '
        Me.TG01Val.ForeColor = System.Drawing.Color.White
        Me.TG01Val.Location = New System.Drawing.Point(180, 58)
        Me.TG01Val.Name = "TG01Val"
        Me.TG01Val.Size = New System.Drawing.Size(40, 16)
        Me.TG01Val.TabIndex = 3
        Me.TG01Val.Text = "000"
        Me.TG01Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG02
        '
        Me.TG02.Location = New System.Drawing.Point(224, 4)
        Me.TG02.Name = "TG02"
        Me.TG02.Size = New System.Drawing.Size(104, 54)
        Me.TG02.TabIndex = 4
        Me.TG02.Tag = CType(GaugeIX.TRIP_TOTAL2, Integer)
        '
        'TG02Val
        '
        Me.TG02Val.ForeColor = System.Drawing.Color.White
        Me.TG02Val.Location = New System.Drawing.Point(288, 58)
        Me.TG02Val.Name = "TG02Val"
        Me.TG02Val.Size = New System.Drawing.Size(40, 16)
        Me.TG02Val.TabIndex = 5
        Me.TG02Val.Text = "000"
        Me.TG02Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG03
        '
        Me.TG03.Location = New System.Drawing.Point(8, 78)
        Me.TG03.Name = "TG03"
        Me.TG03.Size = New System.Drawing.Size(104, 54)
        Me.TG03.TabIndex = 6
        Me.TG03.Tag = CType(GaugeIX.TRIP_TOTAL3, Integer)
        '
        'TG03Val
        '
        Me.TG03Val.ForeColor = System.Drawing.Color.White
        Me.TG03Val.Location = New System.Drawing.Point(72, 132)
        Me.TG03Val.Name = "TG03Val"
        Me.TG03Val.Size = New System.Drawing.Size(40, 16)
        Me.TG03Val.TabIndex = 7
        Me.TG03Val.Text = "000"
        Me.TG03Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG04
        '
        Me.TG04.Location = New System.Drawing.Point(116, 78)
        Me.TG04.Name = "TG04"
        Me.TG04.Size = New System.Drawing.Size(104, 54)
        Me.TG04.TabIndex = 8
        Me.TG04.Tag = CType(GaugeIX.TRIP_TOTAL4, Integer)
        '
        'TG04Val
        '
        Me.TG04Val.ForeColor = System.Drawing.Color.White
        Me.TG04Val.Location = New System.Drawing.Point(180, 132)
        Me.TG04Val.Name = "TG04Val"
        Me.TG04Val.Size = New System.Drawing.Size(40, 16)
        Me.TG04Val.TabIndex = 9
        Me.TG04Val.Text = "000"
        Me.TG04Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG05
        '
        Me.TG05.Location = New System.Drawing.Point(224, 78)
        Me.TG05.Name = "TG05"
        Me.TG05.Size = New System.Drawing.Size(104, 54)
        Me.TG05.TabIndex = 10
        Me.TG05.Tag = CType(GaugeIX.TRIP_TOTAL5, Integer)
        '
        'TG05Val
        '
        Me.TG05Val.ForeColor = System.Drawing.Color.White
        Me.TG05Val.Location = New System.Drawing.Point(288, 132)
        Me.TG05Val.Name = "TG05Val"
        Me.TG05Val.Size = New System.Drawing.Size(40, 16)
        Me.TG05Val.TabIndex = 11
        Me.TG05Val.Text = "000"
        Me.TG05Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG06
        '
        Me.TG06.Location = New System.Drawing.Point(8, 152)
        Me.TG06.Name = "TG06"
        Me.TG06.Size = New System.Drawing.Size(104, 54)
        Me.TG06.TabIndex = 12
        Me.TG06.Tag = CType(GaugeIX.TRIP_TOTAL6, Integer)
        '
        'TG06Val
        '
        Me.TG06Val.ForeColor = System.Drawing.Color.White
        Me.TG06Val.Location = New System.Drawing.Point(72, 206)
        Me.TG06Val.Name = "TG06Val"
        Me.TG06Val.Size = New System.Drawing.Size(40, 16)
        Me.TG06Val.TabIndex = 13
        Me.TG06Val.Text = "000"
        Me.TG06Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG07
        '
        Me.TG07.Location = New System.Drawing.Point(116, 152)
        Me.TG07.Name = "TG07"
        Me.TG07.Size = New System.Drawing.Size(104, 54)
        Me.TG07.TabIndex = 14
        Me.TG07.Tag = CType(GaugeIX.TRIP_TOTAL7, Integer)
        '
        'TG07Val
        '
        Me.TG07Val.ForeColor = System.Drawing.Color.White
        Me.TG07Val.Location = New System.Drawing.Point(180, 206)
        Me.TG07Val.Name = "TG07Val"
        Me.TG07Val.Size = New System.Drawing.Size(40, 16)
        Me.TG07Val.TabIndex = 15
        Me.TG07Val.Text = "000"
        Me.TG07Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG08
        '
        Me.TG08.Location = New System.Drawing.Point(224, 152)
        Me.TG08.Name = "TG08"
        Me.TG08.Size = New System.Drawing.Size(104, 54)
        Me.TG08.TabIndex = 16
        Me.TG08.Tag = CType(GaugeIX.TRIP_TOTAL8, Integer)
        '
        'TG08Val
        '
        Me.TG08Val.ForeColor = System.Drawing.Color.White
        Me.TG08Val.Location = New System.Drawing.Point(288, 206)
        Me.TG08Val.Name = "TG08Val"
        Me.TG08Val.Size = New System.Drawing.Size(40, 16)
        Me.TG08Val.TabIndex = 17
        Me.TG08Val.Text = "000"
        Me.TG08Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG09
        '
        Me.TG09.Location = New System.Drawing.Point(8, 226)
        Me.TG09.Name = "TG09"
        Me.TG09.Size = New System.Drawing.Size(104, 54)
        Me.TG09.TabIndex = 18
        Me.TG09.Tag = CType(GaugeIX.TRIP_TOTAL9, Integer)
        '
        'TG09Val
        '
        Me.TG09Val.ForeColor = System.Drawing.Color.White
        Me.TG09Val.Location = New System.Drawing.Point(72, 280)
        Me.TG09Val.Name = "TG09Val"
        Me.TG09Val.Size = New System.Drawing.Size(40, 16)
        Me.TG09Val.TabIndex = 19
        Me.TG09Val.Text = "000"
        Me.TG09Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG10
        '
        Me.TG10.Location = New System.Drawing.Point(116, 226)
        Me.TG10.Name = "TG10"
        Me.TG10.Size = New System.Drawing.Size(104, 54)
        Me.TG10.TabIndex = 20
        Me.TG10.Tag = CType(GaugeIX.TRIP_TOTAL10, Integer)
        '
        'TG10Val
        '
        Me.TG10Val.ForeColor = System.Drawing.Color.White
        Me.TG10Val.Location = New System.Drawing.Point(180, 280)
        Me.TG10Val.Name = "TG10Val"
        Me.TG10Val.Size = New System.Drawing.Size(40, 16)
        Me.TG10Val.TabIndex = 21
        Me.TG10Val.Text = "000"
        Me.TG10Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TG11
        '
        Me.TG11.Location = New System.Drawing.Point(224, 226)
        Me.TG11.Name = "TG11"
        Me.TG11.Size = New System.Drawing.Size(104, 54)
        Me.TG11.TabIndex = 22
        Me.TG11.Tag = CType(GaugeIX.TRIP_TOTAL11, Integer)
        '
        'TG11Val
        '
        Me.TG11Val.ForeColor = System.Drawing.Color.White
        Me.TG11Val.Location = New System.Drawing.Point(288, 280)
        Me.TG11Val.Name = "TG11Val"
        Me.TG11Val.Size = New System.Drawing.Size(40, 16)
        Me.TG11Val.TabIndex = 23
        Me.TG11Val.Text = "000"
        Me.TG11Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(336, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(192, 30)
        Me.Label32.TabIndex = 24
        Me.Label32.Text = "Select a gauge, then click the position to show it in"
        '
        'lbTGauges
        '
        Me.lbTGauges.BackColor = System.Drawing.SystemColors.Window
        Me.lbTGauges.Location = New System.Drawing.Point(336, 40)
        Me.lbTGauges.Name = "lbTGauges"
        Me.lbTGauges.Size = New System.Drawing.Size(192, 199)
        Me.lbTGauges.TabIndex = 25
        '
        'lblOATGauge
        '
        Me.lblOATGauge.ForeColor = System.Drawing.Color.White
        Me.lblOATGauge.Location = New System.Drawing.Point(336, 246)
        Me.lblOATGauge.Name = "lblOATGauge"
        Me.lblOATGauge.Size = New System.Drawing.Size(192, 16)
        Me.lblOATGauge.TabIndex = 26
        Me.lblOATGauge.Text = "OAT 0°F"
        '
        'btnTurbineDefaults
        '
        Me.btnTurbineDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.btnTurbineDefaults.Location = New System.Drawing.Point(336, 272)
        Me.btnTurbineDefaults.Name = "btnTurbineDefaults"
        Me.btnTurbineDefaults.Size = New System.Drawing.Size(192, 24)
        Me.btnTurbineDefaults.TabIndex = 27
        Me.btnTurbineDefaults.Text = "Default Gauges"
        '
        'Gauge
        '
        Me.Gauge.Location = New System.Drawing.Point(8, 8)
        Me.Gauge.Name = "Gauge"
        Me.Gauge.Size = New System.Drawing.Size(356, 80)
        Me.Gauge.TabIndex = 0
        '
        'lblUnits
        '
        Me.lblUnits.Location = New System.Drawing.Point(372, 8)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(156, 16)
        Me.lblUnits.TabIndex = 1
        Me.lblUnits.Text = ""
        '
        'gbGaugeBands
        '
        Me.gbGaugeBands.Controls.Add(Me.Label13)
        Me.gbGaugeBands.Controls.Add(Me.BandCnt)
        Me.gbGaugeBands.Controls.Add(Me.lbl1)
        Me.gbGaugeBands.Controls.Add(Me.Band1)
        Me.gbGaugeBands.Controls.Add(Me.lbl2)
        Me.gbGaugeBands.Controls.Add(Me.Band2)
        Me.gbGaugeBands.Controls.Add(Me.lbl3)
        Me.gbGaugeBands.Controls.Add(Me.Band3)
        Me.gbGaugeBands.Controls.Add(Me.lbl4)
        Me.gbGaugeBands.Controls.Add(Me.Band4)
        Me.gbGaugeBands.Controls.Add(Me.lbl5)
        Me.gbGaugeBands.Controls.Add(Me.Band5)
        Me.gbGaugeBands.Location = New System.Drawing.Point(8, 96)
        Me.gbGaugeBands.Name = "gbGaugeBands"
        Me.gbGaugeBands.Size = New System.Drawing.Size(200, 200)
        Me.gbGaugeBands.TabIndex = 2
        Me.gbGaugeBands.Text = "Bands"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 16)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Number of bands"
        '
        'BandCnt
        '
        Me.BandCnt.Location = New System.Drawing.Point(112, 18)
        Me.BandCnt.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.BandCnt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.BandCnt.Name = "BandCnt"
        Me.BandCnt.Size = New System.Drawing.Size(48, 20)
        Me.BandCnt.TabIndex = 1
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(8, 50)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(56, 16)
        Me.lbl1.TabIndex = 2
        Me.lbl1.Text = "Band 1"
        '
        'Band1
        '
        Me.Band1.Location = New System.Drawing.Point(64, 48)
        Me.Band1.Name = "Band1"
        Me.Band1.Size = New System.Drawing.Size(100, 21)
        Me.Band1.TabIndex = 3
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(8, 78)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(56, 16)
        Me.lbl2.TabIndex = 4
        Me.lbl2.Text = "Band 2"
        '
        'Band2
        '
        Me.Band2.Location = New System.Drawing.Point(64, 76)
        Me.Band2.Name = "Band2"
        Me.Band2.Size = New System.Drawing.Size(100, 21)
        Me.Band2.TabIndex = 5
        '
        'lbl3
        '
        Me.lbl3.Location = New System.Drawing.Point(8, 106)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(56, 16)
        Me.lbl3.TabIndex = 6
        Me.lbl3.Text = "Band 3"
        '
        'Band3
        '
        Me.Band3.Location = New System.Drawing.Point(64, 104)
        Me.Band3.Name = "Band3"
        Me.Band3.Size = New System.Drawing.Size(100, 21)
        Me.Band3.TabIndex = 7
        '
        'lbl4
        '
        Me.lbl4.Location = New System.Drawing.Point(8, 134)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(56, 16)
        Me.lbl4.TabIndex = 8
        Me.lbl4.Text = "Band 4"
        '
        'Band4
        '
        Me.Band4.Location = New System.Drawing.Point(64, 132)
        Me.Band4.Name = "Band4"
        Me.Band4.Size = New System.Drawing.Size(100, 21)
        Me.Band4.TabIndex = 9
        '
        'lbl5
        '
        Me.lbl5.Location = New System.Drawing.Point(8, 162)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(56, 16)
        Me.lbl5.TabIndex = 10
        Me.lbl5.Text = "Band 5"
        '
        'Band5
        '
        Me.Band5.Location = New System.Drawing.Point(64, 160)
        Me.Band5.Name = "Band5"
        Me.Band5.Size = New System.Drawing.Size(100, 21)
        Me.Band5.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(216, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Maximum"
        '
        'GaugeMax
        '
        Me.GaugeMax.Location = New System.Drawing.Point(292, 100)
        Me.GaugeMax.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.GaugeMax.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.GaugeMax.Name = "GaugeMax"
        Me.GaugeMax.Size = New System.Drawing.Size(72, 20)
        Me.GaugeMax.TabIndex = 4
        '
        'lblHighAlarm
        '
        Me.lblHighAlarm.Location = New System.Drawing.Point(216, 128)
        Me.lblHighAlarm.Name = "lblHighAlarm"
        Me.lblHighAlarm.Size = New System.Drawing.Size(72, 16)
        Me.lblHighAlarm.TabIndex = 5
        Me.lblHighAlarm.Text = "High alarm"
        '
        'HighAlarm
        '
        Me.HighAlarm.Location = New System.Drawing.Point(292, 126)
        Me.HighAlarm.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.HighAlarm.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.HighAlarm.Name = "HighAlarm"
        Me.HighAlarm.Size = New System.Drawing.Size(72, 20)
        Me.HighAlarm.TabIndex = 6
        '
        'lblLowAlarm
        '
        Me.lblLowAlarm.Location = New System.Drawing.Point(216, 154)
        Me.lblLowAlarm.Name = "lblLowAlarm"
        Me.lblLowAlarm.Size = New System.Drawing.Size(72, 16)
        Me.lblLowAlarm.TabIndex = 7
        Me.lblLowAlarm.Text = "Low alarm"
        '
        'LowAlarm
        '
        Me.LowAlarm.Location = New System.Drawing.Point(292, 152)
        Me.LowAlarm.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.LowAlarm.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.LowAlarm.Name = "LowAlarm"
        Me.LowAlarm.Size = New System.Drawing.Size(72, 20)
        Me.LowAlarm.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(216, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Minimum"
        '
        'GaugeMin
        '
        Me.GaugeMin.Location = New System.Drawing.Point(292, 178)
        Me.GaugeMin.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.GaugeMin.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.GaugeMin.Name = "GaugeMin"
        Me.GaugeMin.Size = New System.Drawing.Size(72, 20)
        Me.GaugeMin.TabIndex = 10
        '
        'OATPanel
        '
        Me.OATPanel.Controls.Add(Me.rbOAT_In_F)
        Me.OATPanel.Controls.Add(Me.rbOAT_In_C)
        Me.OATPanel.Location = New System.Drawing.Point(216, 208)
        Me.OATPanel.Name = "OATPanel"
        Me.OATPanel.Size = New System.Drawing.Size(148, 60)
        Me.OATPanel.TabIndex = 11
        Me.OATPanel.Visible = False
        '
        'rbOAT_In_F
        '
        Me.rbOAT_In_F.Location = New System.Drawing.Point(8, 8)
        Me.rbOAT_In_F.Name = "rbOAT_In_F"
        Me.rbOAT_In_F.Size = New System.Drawing.Size(132, 20)
        Me.rbOAT_In_F.TabIndex = 0
        Me.rbOAT_In_F.Text = "OAT in °F"
        '
        'rbOAT_In_C
        '
        Me.rbOAT_In_C.Location = New System.Drawing.Point(8, 32)
        Me.rbOAT_In_C.Name = "rbOAT_In_C"
        Me.rbOAT_In_C.Size = New System.Drawing.Size(132, 20)
        Me.rbOAT_In_C.TabIndex = 1
        Me.rbOAT_In_C.Text = "OAT in °C"
        '
        'AmpsPanel
        '
        Me.AmpsPanel.Controls.Add(Me.AmpsGaugeType)
        Me.AmpsPanel.Location = New System.Drawing.Point(216, 208)
        Me.AmpsPanel.Name = "AmpsPanel"
        Me.AmpsPanel.Size = New System.Drawing.Size(148, 60)
        Me.AmpsPanel.TabIndex = 12
        Me.AmpsPanel.Visible = False
        '
        'AmpsGaugeType
        '
        Me.AmpsGaugeType.Controls.Add(Me.AmpsLoad)
        Me.AmpsGaugeType.Controls.Add(Me.AmpsCharge)
        Me.AmpsGaugeType.Location = New System.Drawing.Point(0, 0)
        Me.AmpsGaugeType.Name = "AmpsGaugeType"
        Me.AmpsGaugeType.Size = New System.Drawing.Size(148, 60)
        Me.AmpsGaugeType.TabIndex = 0
        Me.AmpsGaugeType.Text = "Amps gauge"
        '
        'AmpsLoad
        '
        Me.AmpsLoad.Location = New System.Drawing.Point(8, 16)
        Me.AmpsLoad.Name = "AmpsLoad"
        Me.AmpsLoad.Size = New System.Drawing.Size(132, 20)
        Me.AmpsLoad.TabIndex = 0
        Me.AmpsLoad.Text = "Load"
        '
        'AmpsCharge
        '
        Me.AmpsCharge.Location = New System.Drawing.Point(8, 36)
        Me.AmpsCharge.Name = "AmpsCharge"
        Me.AmpsCharge.Size = New System.Drawing.Size(132, 20)
        Me.AmpsCharge.TabIndex = 1
        Me.AmpsCharge.Text = "Charge"
        '
        'VoltsPanel
        '
        Me.VoltsPanel.Controls.Add(Me.GroupBox5)
        Me.VoltsPanel.Location = New System.Drawing.Point(216, 208)
        Me.VoltsPanel.Name = "VoltsPanel"
        Me.VoltsPanel.Size = New System.Drawing.Size(148, 60)
        Me.VoltsPanel.TabIndex = 13
        Me.VoltsPanel.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rb12Volt)
        Me.GroupBox5.Controls.Add(Me.rb24Volt)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(148, 60)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.Text = "Bus voltage"
        '
        'rb12Volt
        '
        Me.rb12Volt.Location = New System.Drawing.Point(8, 16)
        Me.rb12Volt.Name = "rb12Volt"
        Me.rb12Volt.Size = New System.Drawing.Size(132, 20)
        Me.rb12Volt.TabIndex = 0
        Me.rb12Volt.Text = "12 volt"
        '
        'rb24Volt
        '
        Me.rb24Volt.Location = New System.Drawing.Point(8, 36)
        Me.rb24Volt.Name = "rb24Volt"
        Me.rb24Volt.Size = New System.Drawing.Size(132, 20)
        Me.rb24Volt.TabIndex = 1
        Me.rb24Volt.Text = "24 volt"
        '
        'lblTITDetail
        '
        Me.lblTITDetail.Location = New System.Drawing.Point(216, 276)
        Me.lblTITDetail.Name = "lblTITDetail"
        Me.lblTITDetail.Size = New System.Drawing.Size(148, 16)
        Me.lblTITDetail.TabIndex = 14
        Me.lblTITDetail.Text = "TIT shares this scale"
        Me.lblTITDetail.Visible = False
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.SystemColors.Control
        Me.btnPreview.Location = New System.Drawing.Point(372, 184)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(156, 24)
        Me.btnPreview.TabIndex = 15
        Me.btnPreview.Text = "Preview"
        '
        'Unzoom
        '
        Me.Unzoom.BackColor = System.Drawing.SystemColors.Control
        Me.Unzoom.Location = New System.Drawing.Point(372, 212)
        Me.Unzoom.Name = "Unzoom"
        Me.Unzoom.Size = New System.Drawing.Size(156, 24)
        Me.Unzoom.TabIndex = 16
        Me.Unzoom.Text = "Accept"
        '
        'btnGaugeDefaults
        '
        Me.btnGaugeDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.btnGaugeDefaults.Location = New System.Drawing.Point(372, 240)
        Me.btnGaugeDefaults.Name = "btnGaugeDefaults"
        Me.btnGaugeDefaults.Size = New System.Drawing.Size(156, 24)
        Me.btnGaugeDefaults.TabIndex = 17
        Me.btnGaugeDefaults.Text = "Defaults"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(372, 268)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(156, 24)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        '
        'pnlRPMOptions
        '
        Me.pnlRPMOptions.Controls.Add(Me.RPMRG)
        Me.pnlRPMOptions.Controls.Add(Me.RPMRYG)
        Me.pnlRPMOptions.Controls.Add(Me.RPMRGRG)
        Me.pnlRPMOptions.Controls.Add(Me.RPMRYGRG)
        Me.pnlRPMOptions.Location = New System.Drawing.Point(8, 212)
        Me.pnlRPMOptions.Name = "pnlRPMOptions"
        Me.pnlRPMOptions.Size = New System.Drawing.Size(200, 88)
        Me.pnlRPMOptions.TabIndex = 0
        '
        'RPMRG
        '
        Me.RPMRG.Location = New System.Drawing.Point(4, 2)
        Me.RPMRG.Name = "RPMRG"
        Me.RPMRG.Size = New System.Drawing.Size(192, 20)
        Me.RPMRG.TabIndex = 0
        Me.RPMRG.Text = "Green, red"
        '
        'RPMRYG
        '
        Me.RPMRYG.Location = New System.Drawing.Point(4, 23)
        Me.RPMRYG.Name = "RPMRYG"
        Me.RPMRYG.Size = New System.Drawing.Size(192, 20)
        Me.RPMRYG.TabIndex = 1
        Me.RPMRYG.Text = "Green, yellow, red"
        '
        'RPMRGRG
        '
        Me.RPMRGRG.Location = New System.Drawing.Point(4, 44)
        Me.RPMRGRG.Name = "RPMRGRG"
        Me.RPMRGRG.Size = New System.Drawing.Size(192, 20)
        Me.RPMRGRG.TabIndex = 2
        Me.RPMRGRG.Text = "Green, red, green, red"
        '
        'RPMRYGRG
        '
        Me.RPMRYGRG.Location = New System.Drawing.Point(4, 65)
        Me.RPMRYGRG.Name = "RPMRYGRG"
        Me.RPMRYGRG.Size = New System.Drawing.Size(192, 20)
        Me.RPMRYGRG.TabIndex = 3
        Me.RPMRYGRG.Text = "Green, red, green, yellow, red"
        '
        'RPMGauge
        '
        Me.RPMGauge.Location = New System.Drawing.Point(8, 8)
        Me.RPMGauge.Name = "RPMGauge"
        Me.RPMGauge.Size = New System.Drawing.Size(200, 200)
        Me.RPMGauge.TabIndex = 1
        '
        'gbRPMBands
        '
        Me.gbRPMBands.Controls.Add(Me.Label10)
        Me.gbRPMBands.Controls.Add(Me.RPMBandCnt)
        Me.gbRPMBands.Controls.Add(Me.lblRPMBand1)
        Me.gbRPMBands.Controls.Add(Me.RPMBand1)
        Me.gbRPMBands.Controls.Add(Me.lblRPMBand2)
        Me.gbRPMBands.Controls.Add(Me.RPMBand2)
        Me.gbRPMBands.Controls.Add(Me.lblRPMBand3)
        Me.gbRPMBands.Controls.Add(Me.RPMBand3)
        Me.gbRPMBands.Controls.Add(Me.lblRPMBand4)
        Me.gbRPMBands.Controls.Add(Me.RPMBand4)
        Me.gbRPMBands.Controls.Add(Me.lblRPMBand5)
        Me.gbRPMBands.Controls.Add(Me.RPMBand5)
        Me.gbRPMBands.Location = New System.Drawing.Point(216, 8)
        Me.gbRPMBands.Name = "gbRPMBands"
        Me.gbRPMBands.Size = New System.Drawing.Size(200, 176)
        Me.gbRPMBands.TabIndex = 2
        Me.gbRPMBands.Text = "Bands"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Number of bands"
        '
        'RPMBandCnt
        '
        Me.RPMBandCnt.Location = New System.Drawing.Point(112, 18)
        Me.RPMBandCnt.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.RPMBandCnt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RPMBandCnt.Name = "RPMBandCnt"
        Me.RPMBandCnt.Size = New System.Drawing.Size(48, 20)
        Me.RPMBandCnt.TabIndex = 1
        '
        'lblRPMBand1
        '
        Me.lblRPMBand1.Location = New System.Drawing.Point(8, 50)
        Me.lblRPMBand1.Name = "lblRPMBand1"
        Me.lblRPMBand1.Size = New System.Drawing.Size(56, 16)
        Me.lblRPMBand1.TabIndex = 2
        Me.lblRPMBand1.Text = "Band 1"
        '
        'RPMBand1
        '
        Me.RPMBand1.Increment = 10
        Me.RPMBand1.Location = New System.Drawing.Point(64, 48)
        Me.RPMBand1.Maximum = 4000
        Me.RPMBand1.Minimum = 0
        Me.RPMBand1.Name = "RPMBand1"
        Me.RPMBand1.Size = New System.Drawing.Size(100, 21)
        Me.RPMBand1.TabIndex = 3
        '
        'lblRPMBand2
        '
        Me.lblRPMBand2.Location = New System.Drawing.Point(8, 74)
        Me.lblRPMBand2.Name = "lblRPMBand2"
        Me.lblRPMBand2.Size = New System.Drawing.Size(56, 16)
        Me.lblRPMBand2.TabIndex = 4
        Me.lblRPMBand2.Text = "Band 2"
        '
        'RPMBand2
        '
        Me.RPMBand2.Increment = 10
        Me.RPMBand2.Location = New System.Drawing.Point(64, 72)
        Me.RPMBand2.Maximum = 4000
        Me.RPMBand2.Minimum = 0
        Me.RPMBand2.Name = "RPMBand2"
        Me.RPMBand2.Size = New System.Drawing.Size(100, 21)
        Me.RPMBand2.TabIndex = 5
        '
        'lblRPMBand3
        '
        Me.lblRPMBand3.Location = New System.Drawing.Point(8, 98)
        Me.lblRPMBand3.Name = "lblRPMBand3"
        Me.lblRPMBand3.Size = New System.Drawing.Size(56, 16)
        Me.lblRPMBand3.TabIndex = 6
        Me.lblRPMBand3.Text = "Band 3"
        '
        'RPMBand3
        '
        Me.RPMBand3.Increment = 10
        Me.RPMBand3.Location = New System.Drawing.Point(64, 96)
        Me.RPMBand3.Maximum = 4000
        Me.RPMBand3.Minimum = 0
        Me.RPMBand3.Name = "RPMBand3"
        Me.RPMBand3.Size = New System.Drawing.Size(100, 21)
        Me.RPMBand3.TabIndex = 7
        '
        'lblRPMBand4
        '
        Me.lblRPMBand4.Location = New System.Drawing.Point(8, 122)
        Me.lblRPMBand4.Name = "lblRPMBand4"
        Me.lblRPMBand4.Size = New System.Drawing.Size(56, 16)
        Me.lblRPMBand4.TabIndex = 8
        Me.lblRPMBand4.Text = "Band 4"
        '
        'RPMBand4
        '
        Me.RPMBand4.Increment = 10
        Me.RPMBand4.Location = New System.Drawing.Point(64, 120)
        Me.RPMBand4.Maximum = 4000
        Me.RPMBand4.Minimum = 0
        Me.RPMBand4.Name = "RPMBand4"
        Me.RPMBand4.Size = New System.Drawing.Size(100, 21)
        Me.RPMBand4.TabIndex = 9
        '
        'lblRPMBand5
        '
        Me.lblRPMBand5.Location = New System.Drawing.Point(8, 146)
        Me.lblRPMBand5.Name = "lblRPMBand5"
        Me.lblRPMBand5.Size = New System.Drawing.Size(56, 16)
        Me.lblRPMBand5.TabIndex = 10
        Me.lblRPMBand5.Text = "Band 5"
        '
        'RPMBand5
        '
        Me.RPMBand5.Increment = 10
        Me.RPMBand5.Location = New System.Drawing.Point(64, 144)
        Me.RPMBand5.Maximum = 4000
        Me.RPMBand5.Minimum = 0
        Me.RPMBand5.Name = "RPMBand5"
        Me.RPMBand5.Size = New System.Drawing.Size(100, 21)
        Me.RPMBand5.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(216, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Maximum"
        '
        'RPMMax
        '
        Me.RPMMax.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.RPMMax.Location = New System.Drawing.Point(324, 192)
        Me.RPMMax.Maximum = New Decimal(New Integer() {4500, 0, 0, 0})
        Me.RPMMax.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.RPMMax.Name = "RPMMax"
        Me.RPMMax.Size = New System.Drawing.Size(80, 20)
        Me.RPMMax.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(216, 220)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "High alarm"
        '
        'RPMHiAlarm
        '
        Me.RPMHiAlarm.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RPMHiAlarm.Location = New System.Drawing.Point(324, 218)
        Me.RPMHiAlarm.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.RPMHiAlarm.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.RPMHiAlarm.Name = "RPMHiAlarm"
        Me.RPMHiAlarm.Size = New System.Drawing.Size(80, 20)
        Me.RPMHiAlarm.TabIndex = 6
        '
        'btnPreviewRPM
        '
        Me.btnPreviewRPM.BackColor = System.Drawing.SystemColors.Control
        Me.btnPreviewRPM.Location = New System.Drawing.Point(424, 8)
        Me.btnPreviewRPM.Name = "btnPreviewRPM"
        Me.btnPreviewRPM.Size = New System.Drawing.Size(104, 24)
        Me.btnPreviewRPM.TabIndex = 7
        Me.btnPreviewRPM.Text = "Preview"
        '
        'RPMUnzoom
        '
        Me.RPMUnzoom.BackColor = System.Drawing.SystemColors.Control
        Me.RPMUnzoom.Location = New System.Drawing.Point(424, 36)
        Me.RPMUnzoom.Name = "RPMUnzoom"
        Me.RPMUnzoom.Size = New System.Drawing.Size(104, 24)
        Me.RPMUnzoom.TabIndex = 8
        Me.RPMUnzoom.Text = "Accept"
        '
        'btnDefaultRPM
        '
        Me.btnDefaultRPM.BackColor = System.Drawing.SystemColors.Control
        Me.btnDefaultRPM.Location = New System.Drawing.Point(424, 64)
        Me.btnDefaultRPM.Name = "btnDefaultRPM"
        Me.btnDefaultRPM.Size = New System.Drawing.Size(104, 24)
        Me.btnDefaultRPM.TabIndex = 9
        Me.btnDefaultRPM.Text = "Defaults"
        '
        'btnRPMCancel
        '
        Me.btnRPMCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnRPMCancel.Location = New System.Drawing.Point(424, 92)
        Me.btnRPMCancel.Name = "btnRPMCancel"
        Me.btnRPMCancel.Size = New System.Drawing.Size(104, 24)
        Me.btnRPMCancel.TabIndex = 10
        Me.btnRPMCancel.Text = "Cancel"
        '
        'MapGauge
        '
        Me.MapGauge.Location = New System.Drawing.Point(8, 8)
        Me.MapGauge.Name = "MapGauge"
        Me.MapGauge.Size = New System.Drawing.Size(200, 200)
        Me.MapGauge.TabIndex = 0
        '
        'gbMAPBands
        '
        Me.gbMAPBands.Controls.Add(Me.Label33)
        Me.gbMAPBands.Controls.Add(Me.MapBandCnt)
        Me.gbMAPBands.Controls.Add(Me.Label36)
        Me.gbMAPBands.Controls.Add(Me.MAPBand1)
        Me.gbMAPBands.Controls.Add(Me.Label37)
        Me.gbMAPBands.Controls.Add(Me.MAPBand2)
        Me.gbMAPBands.Controls.Add(Me.lblMapBand3)
        Me.gbMAPBands.Controls.Add(Me.MAPBand3)
        Me.gbMAPBands.Controls.Add(Me.lblMapBand4)
        Me.gbMAPBands.Controls.Add(Me.MAPBand4)
        Me.gbMAPBands.Controls.Add(Me.lblMapBand5)
        Me.gbMAPBands.Controls.Add(Me.MAPBand5)
        Me.gbMAPBands.Location = New System.Drawing.Point(216, 8)
        Me.gbMAPBands.Name = "gbMAPBands"
        Me.gbMAPBands.Size = New System.Drawing.Size(200, 176)
        Me.gbMAPBands.TabIndex = 1
        Me.gbMAPBands.Text = "Bands"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(100, 16)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Number of bands"
        '
        'MapBandCnt
        '
        Me.MapBandCnt.Location = New System.Drawing.Point(112, 18)
        Me.MapBandCnt.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MapBandCnt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MapBandCnt.Name = "MapBandCnt"
        Me.MapBandCnt.Size = New System.Drawing.Size(48, 20)
        Me.MapBandCnt.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 16)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Band 1"
        '
        'MAPBand1
        '
        Me.MAPBand1.DecPlaces = CType(1, Byte)
        Me.MAPBand1.Increment = 0.5
        Me.MAPBand1.Location = New System.Drawing.Point(64, 48)
        Me.MAPBand1.Maximum = 105
        Me.MAPBand1.Minimum = 0
        Me.MAPBand1.Name = "MAPBand1"
        Me.MAPBand1.Size = New System.Drawing.Size(100, 21)
        Me.MAPBand1.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 74)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 16)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Band 2"
        '
        'MAPBand2
        '
        Me.MAPBand2.DecPlaces = CType(1, Byte)
        Me.MAPBand2.Increment = 0.5
        Me.MAPBand2.Location = New System.Drawing.Point(64, 72)
        Me.MAPBand2.Maximum = 105
        Me.MAPBand2.Minimum = 0
        Me.MAPBand2.Name = "MAPBand2"
        Me.MAPBand2.Size = New System.Drawing.Size(100, 21)
        Me.MAPBand2.TabIndex = 5
        '
        'lblMapBand3
        '
        Me.lblMapBand3.Location = New System.Drawing.Point(8, 98)
        Me.lblMapBand3.Name = "lblMapBand3"
        Me.lblMapBand3.Size = New System.Drawing.Size(56, 16)
        Me.lblMapBand3.TabIndex = 6
        Me.lblMapBand3.Text = "Band 3"
        '
        'MAPBand3
        '
        Me.MAPBand3.DecPlaces = CType(1, Byte)
        Me.MAPBand3.Increment = 0.5
        Me.MAPBand3.Location = New System.Drawing.Point(64, 96)
        Me.MAPBand3.Maximum = 105
        Me.MAPBand3.Minimum = 0
        Me.MAPBand3.Name = "MAPBand3"
        Me.MAPBand3.Size = New System.Drawing.Size(100, 21)
        Me.MAPBand3.TabIndex = 7
        '
        'lblMapBand4
        '
        Me.lblMapBand4.Location = New System.Drawing.Point(8, 122)
        Me.lblMapBand4.Name = "lblMapBand4"
        Me.lblMapBand4.Size = New System.Drawing.Size(56, 16)
        Me.lblMapBand4.TabIndex = 8
        Me.lblMapBand4.Text = "Band 4"
        '
        'MAPBand4
        '
        Me.MAPBand4.DecPlaces = CType(1, Byte)
        Me.MAPBand4.Increment = 0.5
        Me.MAPBand4.Location = New System.Drawing.Point(64, 120)
        Me.MAPBand4.Maximum = 105
        Me.MAPBand4.Minimum = 0
        Me.MAPBand4.Name = "MAPBand4"
        Me.MAPBand4.Size = New System.Drawing.Size(100, 21)
        Me.MAPBand4.TabIndex = 9
        '
        'lblMapBand5
        '
        Me.lblMapBand5.Location = New System.Drawing.Point(8, 146)
        Me.lblMapBand5.Name = "lblMapBand5"
        Me.lblMapBand5.Size = New System.Drawing.Size(56, 16)
        Me.lblMapBand5.TabIndex = 10
        Me.lblMapBand5.Text = "Band 5"
        '
        'MAPBand5
        '
        Me.MAPBand5.DecPlaces = CType(1, Byte)
        Me.MAPBand5.Increment = 0.5
        Me.MAPBand5.Location = New System.Drawing.Point(64, 144)
        Me.MAPBand5.Maximum = 105
        Me.MAPBand5.Minimum = 0
        Me.MAPBand5.Name = "MAPBand5"
        Me.MAPBand5.Size = New System.Drawing.Size(100, 21)
        Me.MAPBand5.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(216, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Maximum"
        '
        'MapMax
        '
        Me.MapMax.DecimalPlaces = 1
        Me.MapMax.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.MapMax.Location = New System.Drawing.Point(324, 192)
        Me.MapMax.Maximum = New Decimal(New Integer() {105, 0, 0, 0})
        Me.MapMax.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MapMax.Name = "MapMax"
        Me.MapMax.Size = New System.Drawing.Size(80, 20)
        Me.MapMax.TabIndex = 3
        '
        'lblHiMapAlarm
        '
        Me.lblHiMapAlarm.Location = New System.Drawing.Point(216, 220)
        Me.lblHiMapAlarm.Name = "lblHiMapAlarm"
        Me.lblHiMapAlarm.Size = New System.Drawing.Size(104, 16)
        Me.lblHiMapAlarm.TabIndex = 4
        Me.lblHiMapAlarm.Text = "High alarm"
        '
        'MapHiAlarm
        '
        Me.MapHiAlarm.DecimalPlaces = 1
        Me.MapHiAlarm.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.MapHiAlarm.Location = New System.Drawing.Point(324, 218)
        Me.MapHiAlarm.Maximum = New Decimal(New Integer() {105, 0, 0, 0})
        Me.MapHiAlarm.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MapHiAlarm.Name = "MapHiAlarm"
        Me.MapHiAlarm.Size = New System.Drawing.Size(80, 20)
        Me.MapHiAlarm.TabIndex = 5
        '
        'lblMapLoAlarm
        '
        Me.lblMapLoAlarm.Location = New System.Drawing.Point(216, 246)
        Me.lblMapLoAlarm.Name = "lblMapLoAlarm"
        Me.lblMapLoAlarm.Size = New System.Drawing.Size(104, 16)
        Me.lblMapLoAlarm.TabIndex = 6
        Me.lblMapLoAlarm.Text = "Low alarm"
        '
        'MapLoAlarm
        '
        Me.MapLoAlarm.DecimalPlaces = 1
        Me.MapLoAlarm.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.MapLoAlarm.Location = New System.Drawing.Point(324, 244)
        Me.MapLoAlarm.Maximum = New Decimal(New Integer() {105, 0, 0, 0})
        Me.MapLoAlarm.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MapLoAlarm.Name = "MapLoAlarm"
        Me.MapLoAlarm.Size = New System.Drawing.Size(80, 20)
        Me.MapLoAlarm.TabIndex = 7
        '
        'lblMapMin
        '
        Me.lblMapMin.Location = New System.Drawing.Point(216, 272)
        Me.lblMapMin.Name = "lblMapMin"
        Me.lblMapMin.Size = New System.Drawing.Size(104, 16)
        Me.lblMapMin.TabIndex = 8
        Me.lblMapMin.Text = "Minimum"
        '
        'MapMin
        '
        Me.MapMin.DecimalPlaces = 1
        Me.MapMin.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.MapMin.Location = New System.Drawing.Point(324, 270)
        Me.MapMin.Maximum = New Decimal(New Integer() {105, 0, 0, 0})
        Me.MapMin.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MapMin.Name = "MapMin"
        Me.MapMin.Size = New System.Drawing.Size(80, 20)
        Me.MapMin.TabIndex = 9
        '
        'btnPreviewMAP
        '
        Me.btnPreviewMAP.BackColor = System.Drawing.SystemColors.Control
        Me.btnPreviewMAP.Location = New System.Drawing.Point(424, 8)
        Me.btnPreviewMAP.Name = "btnPreviewMAP"
        Me.btnPreviewMAP.Size = New System.Drawing.Size(104, 24)
        Me.btnPreviewMAP.TabIndex = 10
        Me.btnPreviewMAP.Text = "Preview"
        '
        'MapUnzoom
        '
        Me.MapUnzoom.BackColor = System.Drawing.SystemColors.Control
        Me.MapUnzoom.Location = New System.Drawing.Point(424, 36)
        Me.MapUnzoom.Name = "MapUnzoom"
        Me.MapUnzoom.Size = New System.Drawing.Size(104, 24)
        Me.MapUnzoom.TabIndex = 11
        Me.MapUnzoom.Text = "Accept"
        '
        'btnMAPDefaults
        '
        Me.btnMAPDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.btnMAPDefaults.Location = New System.Drawing.Point(424, 64)
        Me.btnMAPDefaults.Name = "btnMAPDefaults"
        Me.btnMAPDefaults.Size = New System.Drawing.Size(104, 24)
        Me.btnMAPDefaults.TabIndex = 12
        Me.btnMAPDefaults.Text = "Defaults"
        '
        'btnMAPCancel
        '
        Me.btnMAPCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnMAPCancel.Location = New System.Drawing.Point(424, 92)
        Me.btnMAPCancel.Name = "btnMAPCancel"
        Me.btnMAPCancel.Size = New System.Drawing.Size(104, 24)
        Me.btnMAPCancel.TabIndex = 13
        Me.btnMAPCancel.Text = "Cancel"
        '
        'LinearScale1
        '
        Me.Gauge.Scales.Add(Me.LinearScale1)
        '
        'LZoomBand1
        '
        Me.LZoomBand1.StopValue = 100
        Me.LinearScale1.Bands.Add(Me.LZoomBand1)
        '
        'LinearTick1
        '
        Me.LinearTick1.Delta = 25.0!
        Me.LinearTick1.LabelVisible = True
        Me.LinearTick1.StopValue = 100
        Me.LinearScale1.Ticks.Add(Me.LinearTick1)
        '
        'LinearTick2
        '
        Me.LinearTick2.Delta = 5.0!
        Me.LinearTick2.StopValue = 100
        Me.LinearScale1.Ticks.Add(Me.LinearTick2)
        '
        'LinearNeedle1
        '
        Me.LinearScale1.Needles.Add(Me.LinearNeedle1)
        '
        'Caption1
        '
        Me.Gauge.Captions.Add(Me.Caption1)
        '
        'LinearScale2
        '
        Me.Gauge0.Scales.Add(Me.LinearScale2)
        '
        'Band6
        '
        Me.Band6.StopValue = 100
        Me.LinearScale2.Bands.Add(Me.Band6)
        '
        'LinearTick11
        '
        Me.LinearTick11.Delta = 25.0!
        Me.LinearTick11.LabelVisible = True
        Me.LinearTick11.StopValue = 100
        Me.LinearScale2.Ticks.Add(Me.LinearTick11)
        '
        'LinearTick12
        '
        Me.LinearTick12.Delta = 5.0!
        Me.LinearTick12.StopValue = 100
        Me.LinearScale2.Ticks.Add(Me.LinearTick12)
        '
        'Caption5
        '
        Me.Gauge0.Captions.Add(Me.Caption5)
        '
        'LinearScale3
        '
        Me.Gauge1.Scales.Add(Me.LinearScale3)
        '
        'Band7
        '
        Me.Band7.StopValue = 100
        Me.LinearScale3.Bands.Add(Me.Band7)
        '
        'LinearTick3
        '
        Me.LinearTick3.Delta = 25.0!
        Me.LinearTick3.LabelVisible = True
        Me.LinearTick3.StopValue = 100
        Me.LinearScale3.Ticks.Add(Me.LinearTick3)
        '
        'LinearTick4
        '
        Me.LinearTick4.Delta = 5.0!
        Me.LinearTick4.StopValue = 100
        Me.LinearScale3.Ticks.Add(Me.LinearTick4)
        '
        'Caption6
        '
        Me.Gauge1.Captions.Add(Me.Caption6)
        '
        'LinearScale4
        '
        Me.Gauge2.Scales.Add(Me.LinearScale4)
        '
        'Band8
        '
        Me.Band8.StopValue = 100
        Me.LinearScale4.Bands.Add(Me.Band8)
        '
        'LinearTick5
        '
        Me.LinearTick5.Delta = 25.0!
        Me.LinearTick5.LabelVisible = True
        Me.LinearTick5.StopValue = 100
        Me.LinearScale4.Ticks.Add(Me.LinearTick5)
        '
        'LinearTick6
        '
        Me.LinearTick6.Delta = 5.0!
        Me.LinearTick6.StopValue = 100
        Me.LinearScale4.Ticks.Add(Me.LinearTick6)
        '
        'Caption7
        '
        Me.Gauge2.Captions.Add(Me.Caption7)
        '
        'LinearScale5
        '
        Me.Gauge3.Scales.Add(Me.LinearScale5)
        '
        'Band9
        '
        Me.Band9.StopValue = 100
        Me.LinearScale5.Bands.Add(Me.Band9)
        '
        'LinearTick9
        '
        Me.LinearTick9.Delta = 25.0!
        Me.LinearTick9.LabelVisible = True
        Me.LinearTick9.StopValue = 100
        Me.LinearScale5.Ticks.Add(Me.LinearTick9)
        '
        'LinearTick10
        '
        Me.LinearTick10.Delta = 5.0!
        Me.LinearTick10.StopValue = 100
        Me.LinearScale5.Ticks.Add(Me.LinearTick10)
        '
        'Caption8
        '
        Me.Gauge3.Captions.Add(Me.Caption8)
        '
        'LinearScale6
        '
        Me.Gauge4.Scales.Add(Me.LinearScale6)
        '
        'Band10
        '
        Me.Band10.StopValue = 100
        Me.LinearScale6.Bands.Add(Me.Band10)
        '
        'LinearTick7
        '
        Me.LinearTick7.Delta = 25.0!
        Me.LinearTick7.LabelVisible = True
        Me.LinearTick7.StopValue = 100
        Me.LinearScale6.Ticks.Add(Me.LinearTick7)
        '
        'LinearTick8
        '
        Me.LinearTick8.Delta = 5.0!
        Me.LinearTick8.StopValue = 100
        Me.LinearScale6.Ticks.Add(Me.LinearTick8)
        '
        'Caption9
        '
        Me.Gauge4.Captions.Add(Me.Caption9)
        '
        'LinearScale7
        '
        Me.Gauge5.Scales.Add(Me.LinearScale7)
        '
        'Band11
        '
        Me.Band11.StopValue = 100
        Me.LinearScale7.Bands.Add(Me.Band11)
        '
        'LinearTick13
        '
        Me.LinearTick13.Delta = 25.0!
        Me.LinearTick13.LabelVisible = True
        Me.LinearTick13.StopValue = 100
        Me.LinearScale7.Ticks.Add(Me.LinearTick13)
        '
        'LinearTick14
        '
        Me.LinearTick14.Delta = 5.0!
        Me.LinearTick14.StopValue = 100
        Me.LinearScale7.Ticks.Add(Me.LinearTick14)
        '
        'Caption10
        '
        Me.Gauge5.Captions.Add(Me.Caption10)
        '
        'LinearScale8
        '
        Me.Gauge6.Scales.Add(Me.LinearScale8)
        '
        'Band12
        '
        Me.Band12.StopValue = 100
        Me.LinearScale8.Bands.Add(Me.Band12)
        '
        'LinearTick15
        '
        Me.LinearTick15.Delta = 25.0!
        Me.LinearTick15.LabelVisible = True
        Me.LinearTick15.StopValue = 100
        Me.LinearScale8.Ticks.Add(Me.LinearTick15)
        '
        'LinearTick16
        '
        Me.LinearTick16.Delta = 5.0!
        Me.LinearTick16.StopValue = 100
        Me.LinearScale8.Ticks.Add(Me.LinearTick16)
        '
        'Caption11
        '
        Me.Gauge6.Captions.Add(Me.Caption11)
        '
        'LinearScale9
        '
        Me.Gauge7.Scales.Add(Me.LinearScale9)
        '
        'Band13
        '
        Me.Band13.StopValue = 100
        Me.LinearScale9.Bands.Add(Me.Band13)
        '
        'LinearTick17
        '
        Me.LinearTick17.Delta = 25.0!
        Me.LinearTick17.LabelVisible = True
        Me.LinearTick17.StopValue = 100
        Me.LinearScale9.Ticks.Add(Me.LinearTick17)
        '
        'LinearTick18
        '
        Me.LinearTick18.Delta = 5.0!
        Me.LinearTick18.StopValue = 100
        Me.LinearScale9.Ticks.Add(Me.LinearTick18)
        '
        'Caption12
        '
        Me.Gauge7.Captions.Add(Me.Caption12)
        '
        'LinearScale10
        '
        Me.Gauge8.Scales.Add(Me.LinearScale10)
        '
        'Band14
        '
        Me.Band14.StopValue = 100
        Me.LinearScale10.Bands.Add(Me.Band14)
        '
        'LinearTick19
        '
        Me.LinearTick19.Delta = 25.0!
        Me.LinearTick19.LabelVisible = True
        Me.LinearTick19.StopValue = 100
        Me.LinearScale10.Ticks.Add(Me.LinearTick19)
        '
        'LinearTick20
        '
        Me.LinearTick20.Delta = 5.0!
        Me.LinearTick20.StopValue = 100
        Me.LinearScale10.Ticks.Add(Me.LinearTick20)
        '
        'Caption13
        '
        Me.Gauge8.Captions.Add(Me.Caption13)
        '
        'LinearScale11
        '
        Me.EGTScale.Scales.Add(Me.LinearScale11)
        '
        'Band15
        '
        Me.Band15.Inner = 0.65!
        Me.Band15.Outer = 0.8!
        Me.Band15.StopValue = 100
        Me.LinearScale11.Bands.Add(Me.Band15)
        '
        'LinearTick21
        '
        Me.LinearTick21.Delta = 25.0!
        Me.LinearTick21.LabelVisible = True
        Me.LinearTick21.StopValue = 100
        Me.LinearScale11.Ticks.Add(Me.LinearTick21)
        '
        'LinearTick22
        '
        Me.LinearTick22.Delta = 5.0!
        Me.LinearTick22.StopValue = 100
        Me.LinearScale11.Ticks.Add(Me.LinearTick22)
        '
        'Caption14
        '
        Me.EGTScale.Captions.Add(Me.Caption14)
        '
        'LinearScale12
        '
        Me.CHTScale.Scales.Add(Me.LinearScale12)
        '
        'Band16
        '
        Me.Band16.StopValue = 100
        Me.LinearScale12.Bands.Add(Me.Band16)
        '
        'LinearTick23
        '
        Me.LinearTick23.Delta = 25.0!
        Me.LinearTick23.LabelVisible = True
        Me.LinearTick23.StopValue = 100
        Me.LinearScale12.Ticks.Add(Me.LinearTick23)
        '
        'LinearTick24
        '
        Me.LinearTick24.Delta = 5.0!
        Me.LinearTick24.StopValue = 100
        Me.LinearScale12.Ticks.Add(Me.LinearTick24)
        '
        'Caption15
        '
        Me.CHTScale.Captions.Add(Me.Caption15)
        '
        'LinearScale13
        '
        Me.TG00.Scales.Add(Me.LinearScale13)
        '
        'Band17
        '
        Me.Band17.StopValue = 100
        Me.LinearScale13.Bands.Add(Me.Band17)
        '
        'LinearTick25
        '
        Me.LinearTick25.Delta = 25.0!
        Me.LinearTick25.LabelVisible = True
        Me.LinearTick25.StopValue = 100
        Me.LinearScale13.Ticks.Add(Me.LinearTick25)
        '
        'LinearTick26
        '
        Me.LinearTick26.Delta = 5.0!
        Me.LinearTick26.StopValue = 100
        Me.LinearScale13.Ticks.Add(Me.LinearTick26)
        '
        'Caption16
        '
        Me.TG00.Captions.Add(Me.Caption16)
        '
        'LinearScale14
        '
        Me.TG01.Scales.Add(Me.LinearScale14)
        '
        'Band18
        '
        Me.Band18.StopValue = 100
        Me.LinearScale14.Bands.Add(Me.Band18)
        '
        'LinearTick39
        '
        Me.LinearTick39.Delta = 25.0!
        Me.LinearTick39.LabelVisible = True
        Me.LinearTick39.StopValue = 100
        Me.LinearScale14.Ticks.Add(Me.LinearTick39)
        '
        'LinearTick48
        '
        Me.LinearTick48.Delta = 5.0!
        Me.LinearTick48.StopValue = 100
        Me.LinearScale14.Ticks.Add(Me.LinearTick48)
        '
        'Caption17
        '
        Me.TG01.Captions.Add(Me.Caption17)
        '
        'LinearScale15
        '
        Me.TG02.Scales.Add(Me.LinearScale15)
        '
        'Band19
        '
        Me.Band19.StopValue = 100
        Me.LinearScale15.Bands.Add(Me.Band19)
        '
        'LinearTick37
        '
        Me.LinearTick37.Delta = 25.0!
        Me.LinearTick37.LabelVisible = True
        Me.LinearTick37.StopValue = 100
        Me.LinearScale15.Ticks.Add(Me.LinearTick37)
        '
        'LinearTick38
        '
        Me.LinearTick38.Delta = 5.0!
        Me.LinearTick38.StopValue = 100
        Me.LinearScale15.Ticks.Add(Me.LinearTick38)
        '
        'Caption18
        '
        Me.TG02.Captions.Add(Me.Caption18)
        '
        'LinearScale16
        '
        Me.TG03.Scales.Add(Me.LinearScale16)
        '
        'Band20
        '
        Me.Band20.StopValue = 100
        Me.LinearScale16.Bands.Add(Me.Band20)
        '
        'LinearTick35
        '
        Me.LinearTick35.Delta = 25.0!
        Me.LinearTick35.LabelVisible = True
        Me.LinearTick35.StopValue = 100
        Me.LinearScale16.Ticks.Add(Me.LinearTick35)
        '
        'LinearTick36
        '
        Me.LinearTick36.Delta = 5.0!
        Me.LinearTick36.StopValue = 100
        Me.LinearScale16.Ticks.Add(Me.LinearTick36)
        '
        'Caption19
        '
        Me.TG03.Captions.Add(Me.Caption19)
        '
        'LinearScale17
        '
        Me.TG04.Scales.Add(Me.LinearScale17)
        '
        'Band21
        '
        Me.Band21.StopValue = 100
        Me.LinearScale17.Bands.Add(Me.Band21)
        '
        'LinearTick29
        '
        Me.LinearTick29.Delta = 25.0!
        Me.LinearTick29.LabelVisible = True
        Me.LinearTick29.StopValue = 100
        Me.LinearScale17.Ticks.Add(Me.LinearTick29)
        '
        'LinearTick34
        '
        Me.LinearTick34.Delta = 5.0!
        Me.LinearTick34.StopValue = 100
        Me.LinearScale17.Ticks.Add(Me.LinearTick34)
        '
        'Caption20
        '
        Me.TG04.Captions.Add(Me.Caption20)
        '
        'LinearScale18
        '
        Me.TG05.Scales.Add(Me.LinearScale18)
        '
        'Band22
        '
        Me.Band22.StopValue = 100
        Me.LinearScale18.Bands.Add(Me.Band22)
        '
        'LinearTick32
        '
        Me.LinearTick32.Delta = 25.0!
        Me.LinearTick32.LabelVisible = True
        Me.LinearTick32.StopValue = 100
        Me.LinearScale18.Ticks.Add(Me.LinearTick32)
        '
        'LinearTick33
        '
        Me.LinearTick33.Delta = 5.0!
        Me.LinearTick33.StopValue = 100
        Me.LinearScale18.Ticks.Add(Me.LinearTick33)
        '
        'Caption21
        '
        Me.TG05.Captions.Add(Me.Caption21)
        '
        'LinearScale19
        '
        Me.TG06.Scales.Add(Me.LinearScale19)
        '
        'Band23
        '
        Me.Band23.StopValue = 100
        Me.LinearScale19.Bands.Add(Me.Band23)
        '
        'LinearTick27
        '
        Me.LinearTick27.Delta = 25.0!
        Me.LinearTick27.LabelVisible = True
        Me.LinearTick27.StopValue = 100
        Me.LinearScale19.Ticks.Add(Me.LinearTick27)
        '
        'LinearTick28
        '
        Me.LinearTick28.Delta = 5.0!
        Me.LinearTick28.StopValue = 100
        Me.LinearScale19.Ticks.Add(Me.LinearTick28)
        '
        'Caption22
        '
        Me.TG06.Captions.Add(Me.Caption22)
        '
        'LinearScale21
        '
        Me.TG07.Scales.Add(Me.LinearScale21)
        '
        'Band24
        '
        Me.Band24.StopValue = 100
        Me.LinearScale21.Bands.Add(Me.Band24)
        '
        'LinearTick41
        '
        Me.LinearTick41.Delta = 25.0!
        Me.LinearTick41.LabelVisible = True
        Me.LinearTick41.StopValue = 100
        Me.LinearScale21.Ticks.Add(Me.LinearTick41)
        '
        'LinearTick46
        '
        Me.LinearTick46.Delta = 5.0!
        Me.LinearTick46.StopValue = 100
        Me.LinearScale21.Ticks.Add(Me.LinearTick46)
        '
        'Caption23
        '
        Me.TG07.Captions.Add(Me.Caption23)
        '
        'LinearScale22
        '
        Me.TG08.Scales.Add(Me.LinearScale22)
        '
        'Band25
        '
        Me.Band25.StopValue = 100
        Me.LinearScale22.Bands.Add(Me.Band25)
        '
        'LinearTick40
        '
        Me.LinearTick40.Delta = 25.0!
        Me.LinearTick40.LabelVisible = True
        Me.LinearTick40.StopValue = 100
        Me.LinearScale22.Ticks.Add(Me.LinearTick40)
        '
        'LinearTick47
        '
        Me.LinearTick47.Delta = 5.0!
        Me.LinearTick47.StopValue = 100
        Me.LinearScale22.Ticks.Add(Me.LinearTick47)
        '
        'Caption24
        '
        Me.TG08.Captions.Add(Me.Caption24)
        '
        'LinearScale23
        '
        Me.TG09.Scales.Add(Me.LinearScale23)
        '
        'Band26
        '
        Me.Band26.StopValue = 100
        Me.LinearScale23.Bands.Add(Me.Band26)
        '
        'LinearTick42
        '
        Me.LinearTick42.Delta = 25.0!
        Me.LinearTick42.LabelVisible = True
        Me.LinearTick42.StopValue = 100
        Me.LinearScale23.Ticks.Add(Me.LinearTick42)
        '
        'LinearTick43
        '
        Me.LinearTick43.Delta = 5.0!
        Me.LinearTick43.StopValue = 100
        Me.LinearScale23.Ticks.Add(Me.LinearTick43)
        '
        'Caption25
        '
        Me.TG09.Captions.Add(Me.Caption25)
        '
        'LinearScale24
        '
        Me.TG10.Scales.Add(Me.LinearScale24)
        '
        'Band27
        '
        Me.Band27.StopValue = 100
        Me.LinearScale24.Bands.Add(Me.Band27)
        '
        'LinearTick44
        '
        Me.LinearTick44.Delta = 25.0!
        Me.LinearTick44.LabelVisible = True
        Me.LinearTick44.StopValue = 100
        Me.LinearScale24.Ticks.Add(Me.LinearTick44)
        '
        'LinearTick45
        '
        Me.LinearTick45.Delta = 5.0!
        Me.LinearTick45.StopValue = 100
        Me.LinearScale24.Ticks.Add(Me.LinearTick45)
        '
        'Caption26
        '
        Me.TG10.Captions.Add(Me.Caption26)
        '
        'LG0Scale
        '
        Me.TG11.Scales.Add(Me.LG0Scale)
        '
        'Band28
        '
        Me.Band28.StopValue = 100
        Me.LG0Scale.Bands.Add(Me.Band28)
        '
        'LinearTick30
        '
        Me.LinearTick30.Delta = 25.0!
        Me.LinearTick30.LabelVisible = True
        Me.LinearTick30.StopValue = 100
        Me.LG0Scale.Ticks.Add(Me.LinearTick30)
        '
        'LinearTick31
        '
        Me.LinearTick31.Delta = 5.0!
        Me.LinearTick31.StopValue = 100
        Me.LG0Scale.Ticks.Add(Me.LinearTick31)
        '
        'Caption27
        '
        Me.TG11.Captions.Add(Me.Caption27)
        '
        'AngularScale2
        '
        Me.RPM.Scales.Add(Me.AngularScale2)
        '
        'Annular1
        '
        Me.Annular1.BackColor = System.Drawing.Color.Lime
        Me.Annular1.StopValue = 100
        Me.AngularScale2.Annulars.Add(Me.Annular1)
        '
        'AngularTick1
        '
        Me.AngularTick1.Delta = 25.0!
        Me.AngularTick1.StopValue = 100
        Me.AngularScale2.Ticks.Add(Me.AngularTick1)
        '
        'AngularTick3
        '
        Me.AngularTick3.Delta = 5.0!
        Me.AngularTick3.StopValue = 100
        Me.AngularScale2.Ticks.Add(Me.AngularTick3)
        '
        'Needle2
        '
        Me.AngularScale2.Needles.Add(Me.Needle2)
        '
        'Caption2
        '
        Me.Caption2.Text = "RPM"
        Me.RPM.Captions.Add(Me.Caption2)
        '
        'AngularScale4
        '
        Me.MAP.Scales.Add(Me.AngularScale4)
        '
        'Annular2
        '
        Me.Annular2.BackColor = System.Drawing.Color.Lime
        Me.Annular2.StopValue = 100
        Me.AngularScale4.Annulars.Add(Me.Annular2)
        '
        'AngularTick4
        '
        Me.AngularTick4.Delta = 25.0!
        Me.AngularTick4.StopValue = 100
        Me.AngularScale4.Ticks.Add(Me.AngularTick4)
        '
        'AngularTick5
        '
        Me.AngularTick5.Delta = 5.0!
        Me.AngularTick5.StopValue = 100
        Me.AngularScale4.Ticks.Add(Me.AngularTick5)
        '
        'Needle4
        '
        Me.AngularScale4.Needles.Add(Me.Needle4)
        '
        'Caption3
        '
        Me.Caption3.Text = "MAP"
        Me.MAP.Captions.Add(Me.Caption3)
        '
        'RPMZoomScale
        '
        Me.RPMGauge.Scales.Add(Me.RPMZoomScale)
        '
        'RPMZoomA1
        '
        Me.RPMZoomA1.BackColor = System.Drawing.Color.Lime
        Me.RPMZoomA1.StopValue = 100
        Me.RPMZoomScale.Annulars.Add(Me.RPMZoomA1)
        '
        'RPMZoomMajTicks
        '
        Me.RPMZoomMajTicks.Delta = 25.0!
        Me.RPMZoomMajTicks.StopValue = 100
        Me.RPMZoomScale.Ticks.Add(Me.RPMZoomMajTicks)
        '
        'RPMZoomMinTicks
        '
        Me.RPMZoomMinTicks.Delta = 5.0!
        Me.RPMZoomMinTicks.StopValue = 100
        Me.RPMZoomScale.Ticks.Add(Me.RPMZoomMinTicks)
        '
        'RPMZoomNeedle
        '
        Me.RPMZoomScale.Needles.Add(Me.RPMZoomNeedle)
        '
        'RPMZoomCaption
        '
        Me.RPMZoomCaption.Text = "RPM"
        Me.RPMGauge.Captions.Add(Me.RPMZoomCaption)
        '
        'AngularScale5
        '
        Me.MapGauge.Scales.Add(Me.AngularScale5)
        '
        'Annular3
        '
        Me.Annular3.BackColor = System.Drawing.Color.Lime
        Me.Annular3.StopValue = 100
        Me.AngularScale5.Annulars.Add(Me.Annular3)
        '
        'AngularTick6
        '
        Me.AngularTick6.Delta = 25.0!
        Me.AngularTick6.StopValue = 100
        Me.AngularScale5.Ticks.Add(Me.AngularTick6)
        '
        'AngularTick7
        '
        Me.AngularTick7.Delta = 5.0!
        Me.AngularTick7.StopValue = 100
        Me.AngularScale5.Ticks.Add(Me.AngularTick7)
        '
        'Needle5
        '
        Me.AngularScale5.Needles.Add(Me.Needle5)
        '
        'Caption4
        '
        Me.Caption4.Text = "MAP"
        Me.MapGauge.Captions.Add(Me.Caption4)
        '
        'WizDisplay
        '
        Me.Controls.Add(Me.GaugeArray)
        Me.Controls.Add(Me.TurbineArray)
        Me.Controls.Add(Me.GaugeDetail)
        Me.Controls.Add(Me.RPMZoom)
        Me.Controls.Add(Me.MAPZoom)
        Me.Name = "WizDisplay"
        Me.Size = New System.Drawing.Size(536, 304)
        Me.GaugeArray.ResumeLayout(False)
        Me.TurbineArray.ResumeLayout(False)
        Me.GaugeDetail.ResumeLayout(False)
        Me.RPMZoom.ResumeLayout(False)
        Me.MAPZoom.ResumeLayout(False)
        Me.gbGaugeBands.ResumeLayout(False)
        Me.OATPanel.ResumeLayout(False)
        Me.AmpsPanel.ResumeLayout(False)
        Me.AmpsGaugeType.ResumeLayout(False)
        Me.VoltsPanel.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.pnlRPMOptions.ResumeLayout(False)
        Me.gbRPMBands.ResumeLayout(False)
        Me.gbMAPBands.ResumeLayout(False)
        CType(Me.BandCnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GaugeMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GaugeMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPMBandCnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPMMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPMHiAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapBandCnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapHiAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapLoAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GaugeArray As System.Windows.Forms.Panel
    Friend WithEvents GaugeDetail As System.Windows.Forms.Panel
    Friend WithEvents Gauge As GMS.Instruments.LGauge.LGauge
    Friend WithEvents Unzoom As System.Windows.Forms.Button
    Friend WithEvents Gauge2 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents Gauge1 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents Gauge0 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents gbGaugeBands As System.Windows.Forms.GroupBox
    Friend WithEvents Band2 As WizardPanel.LimitCtl
    Friend WithEvents Band3 As WizardPanel.LimitCtl
    Friend WithEvents Band4 As WizardPanel.LimitCtl
    Friend WithEvents Band5 As WizardPanel.LimitCtl
    Friend WithEvents Band1 As WizardPanel.LimitCtl
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Gauge8 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents Gauge5 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents Gauge7 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents Gauge4 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents Gauge6 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents Gauge3 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents BandCnt As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents Value1 As System.Windows.Forms.Label
    Friend WithEvents Value2 As System.Windows.Forms.Label
    Friend WithEvents Value8 As System.Windows.Forms.Label
    Friend WithEvents Value7 As System.Windows.Forms.Label
    Friend WithEvents Value6 As System.Windows.Forms.Label
    Friend WithEvents Value5 As System.Windows.Forms.Label
    Friend WithEvents Value4 As System.Windows.Forms.Label
    Friend WithEvents Value3 As System.Windows.Forms.Label
    Friend WithEvents Value0 As System.Windows.Forms.Label
    Friend WithEvents RPM As GMS.Instruments.AGauge.AGauge
    Friend WithEvents MAPZoom As System.Windows.Forms.Panel
    Friend WithEvents lblHiMapAlarm As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MapGauge As GMS.Instruments.AGauge.AGauge
    Friend WithEvents MapHiAlarm As System.Windows.Forms.NumericUpDown
    Friend WithEvents MapMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents MapUnzoom As System.Windows.Forms.Button
    Friend WithEvents MAP As GMS.Instruments.AGauge.AGauge
    Friend WithEvents LowAlarm As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighAlarm As System.Windows.Forms.NumericUpDown
    Friend WithEvents GaugeMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents GaugeMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RPMHiAlarm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RPMMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents gbRPMBands As System.Windows.Forms.GroupBox
    Friend WithEvents RPMBandCnt As System.Windows.Forms.NumericUpDown
    Friend WithEvents RPMBand2 As WizardPanel.LimitCtl
    Friend WithEvents RPMBand3 As WizardPanel.LimitCtl
End Class
