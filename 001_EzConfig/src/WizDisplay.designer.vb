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
