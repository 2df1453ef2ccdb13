Imports WizardPanel
Imports GMS.Instruments
Imports GMS.Instruments.LGauge
Imports GMS.Instruments.Common
Imports GMS.Instruments.AGauge

Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

    Friend WithEvents OATPanel As System.Windows.Forms.Panel
    Friend WithEvents rbOAT_In_F As System.Windows.Forms.RadioButton
    Friend WithEvents rbOAT_In_C As System.Windows.Forms.RadioButton
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents VoltsPanel As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rb24Volt As System.Windows.Forms.RadioButton
    Friend WithEvents rb12Volt As System.Windows.Forms.RadioButton
    Friend WithEvents btnPreviewMAP As System.Windows.Forms.Button
    Friend WithEvents btnPreviewRPM As System.Windows.Forms.Button
    Friend WithEvents btnDefaultRPM As System.Windows.Forms.Button
    Friend WithEvents btnMAPDefaults As System.Windows.Forms.Button
    Friend WithEvents MapLoAlarm As System.Windows.Forms.NumericUpDown
    Friend WithEvents MapMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMapLoAlarm As System.Windows.Forms.Label
    Friend WithEvents lblMapMin As System.Windows.Forms.Label
    Friend WithEvents lblTIT As System.Windows.Forms.Label
    Friend WithEvents lblTITDetail As System.Windows.Forms.Label
    Friend WithEvents btnTurbineDefaults As System.Windows.Forms.Button
    Friend WithEvents lblFuelQty As System.Windows.Forms.Label
    Friend WithEvents lbTGauges As System.Windows.Forms.ListBox
    Friend WithEvents lblOATGauge As System.Windows.Forms.Label
    Friend WithEvents TG10Val As System.Windows.Forms.Label
    Friend WithEvents TG09Val As System.Windows.Forms.Label
    Friend WithEvents TG08Val As System.Windows.Forms.Label
    Friend WithEvents TG07Val As System.Windows.Forms.Label
    Friend WithEvents TG11Val As System.Windows.Forms.Label
    Friend WithEvents TG05Val As System.Windows.Forms.Label
    Friend WithEvents TG06Val As System.Windows.Forms.Label
    Friend WithEvents TG03Val As System.Windows.Forms.Label
    Friend WithEvents TG02Val As System.Windows.Forms.Label
    Friend WithEvents TG01Val As System.Windows.Forms.Label
    Friend WithEvents TG00Val As System.Windows.Forms.Label
    Friend WithEvents TG04Val As System.Windows.Forms.Label
    Friend WithEvents lblEGTRedline As System.Windows.Forms.Label
    Friend WithEvents lblCHTRedline As System.Windows.Forms.Label
    Friend WithEvents lblOAT As System.Windows.Forms.Label
    Friend WithEvents NoGauge6 As System.Windows.Forms.Panel
    Friend WithEvents NoGauge7 As System.Windows.Forms.Panel
    Friend WithEvents NoGauge8 As System.Windows.Forms.Panel
    Friend WithEvents NoGauge0 As System.Windows.Forms.Panel
    Friend WithEvents NoGauge1 As System.Windows.Forms.Panel
    Friend WithEvents NoGauge2 As System.Windows.Forms.Panel
    Friend WithEvents NoGauge3 As System.Windows.Forms.Panel
    Friend WithEvents NoGauge4 As System.Windows.Forms.Panel
    Friend WithEvents Caption1 As GMS.Instruments.Common.Caption
    Friend WithEvents Annular2 As GMS.Instruments.Common.Annular
    Friend WithEvents Annular1 As GMS.Instruments.Common.Annular
    Friend WithEvents AngularScale1 As GMS.Instruments.AGauge.AngularScale
    Friend WithEvents Needle1 As GMS.Instruments.AGauge.Needle
    Friend WithEvents RPMGauge As GMS.Instruments.AGauge.AGauge
    Friend WithEvents ImageCollection1 As GMS.Instruments.Common.ImageCollection
    Friend WithEvents RPMZoomScale As GMS.Instruments.AGauge.AngularScale
    Friend WithEvents RPMZoomNeedle As GMS.Instruments.AGauge.Needle
    Friend WithEvents RPMZoomCaption As GMS.Instruments.Common.Caption
    Friend WithEvents AngularScale3 As GMS.Instruments.AGauge.AngularScale
    Friend WithEvents Needle3 As GMS.Instruments.AGauge.Needle
    Friend WithEvents AngularTick2 As GMS.Instruments.Common.AngularTick
    Friend WithEvents RPMZoomA1 As GMS.Instruments.Common.Annular
    Friend WithEvents RPMZoomA2 As GMS.Instruments.Common.Annular
    Friend WithEvents RPMZoomA3 As GMS.Instruments.Common.Annular
    Friend WithEvents RPMZoomA4 As GMS.Instruments.Common.Annular
    Friend WithEvents RPMZoomA5 As GMS.Instruments.Common.Annular
    Friend WithEvents RPMZoomMajTicks As GMS.Instruments.Common.AngularTick
    Friend WithEvents RPMZoomMinTicks As GMS.Instruments.Common.AngularTick
    Friend WithEvents LinearScale1 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearTick1 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick2 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LZoomBand1 As GMS.Instruments.LGauge.Band
    Friend WithEvents LZoomBand2 As GMS.Instruments.LGauge.Band
    Friend WithEvents LZoomBand3 As GMS.Instruments.LGauge.Band
    Friend WithEvents LZoomBand4 As GMS.Instruments.LGauge.Band
    Friend WithEvents LZoomBand5 As GMS.Instruments.LGauge.Band
    Friend WithEvents LinearScale15 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle15 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick37 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick38 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale16 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle16 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick35 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick36 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale17 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle17 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick29 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick34 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale21 As GMS.Instruments.LGauge.LinearScale
End Class
