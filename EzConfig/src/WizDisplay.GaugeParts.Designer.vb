Partial Class WizDisplay
    Inherits WizardPanel.WizardPanel

#Region "Gauge Class Generated Code"
    Friend WithEvents Band16 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption12 As GMS.Instruments.Common.Caption
    Friend WithEvents Band17 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption11 As GMS.Instruments.Common.Caption
    Friend WithEvents Caption13 As GMS.Instruments.Common.Caption
    Friend WithEvents Band18 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band19 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band20 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band21 As GMS.Instruments.LGauge.Band
    Friend WithEvents LinearTick27 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents Band22 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band23 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band24 As GMS.Instruments.LGauge.Band
    Friend WithEvents LinearTick28 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents Caption14 As GMS.Instruments.Common.Caption
    Friend WithEvents Caption16 As GMS.Instruments.Common.Caption
    Friend WithEvents LinearScale19 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearScale14 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearTick39 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick48 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents Band25 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption17 As GMS.Instruments.Common.Caption
    Friend WithEvents Caption18 As GMS.Instruments.Common.Caption
    Friend WithEvents Band26 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption19 As GMS.Instruments.Common.Caption
    Friend WithEvents Band27 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption20 As GMS.Instruments.Common.Caption
    Friend WithEvents Band28 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption22 As GMS.Instruments.Common.Caption
    Friend WithEvents Caption21 As GMS.Instruments.Common.Caption
    Friend WithEvents Band29 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band30 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption24 As GMS.Instruments.Common.Caption
    Friend WithEvents Caption23 As GMS.Instruments.Common.Caption
    Friend WithEvents Band31 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption25 As GMS.Instruments.Common.Caption
    Friend WithEvents Band33 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band32 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption27 As GMS.Instruments.Common.Caption
    Friend WithEvents Band35 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption26 As GMS.Instruments.Common.Caption
    Friend WithEvents Band34 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band36 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption28 As GMS.Instruments.Common.Caption
    Friend WithEvents LinearNeedle1 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents pnlRPMOptions As System.Windows.Forms.Panel
    Friend WithEvents RPMRG As System.Windows.Forms.RadioButton
    Friend WithEvents RPMRYG As System.Windows.Forms.RadioButton
    Friend WithEvents RPMRGRG As System.Windows.Forms.RadioButton
    Friend WithEvents RPMRYGRG As System.Windows.Forms.RadioButton
    Friend WithEvents Caption29 As GMS.Instruments.Common.Caption
    Friend WithEvents Caption15 As GMS.Instruments.Common.Caption
    Friend WithEvents NoGauge5 As System.Windows.Forms.Panel
#End Region

End Class
