''' <summary>
''' On load, fills the form's text boxes with the calibration values from EDM.Cal and the sensor
''' readings from EDM.Cfg, each shown as uppercase hexadecimal.
''' </summary>
Public Class CalDataForm

    Private Sub CalDataForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "X4" pads to at least four hex digits: 26 shows as 001A, while a wider value shows all
        ' its digits.
        G0P0.Text = EDM.Cal.g0p0.ToString("X4")
        G0N0.Text = EDM.Cal.g0n0.ToString("X4")
        G0Cal.Text = EDM.Cal.g0cal.ToString("X4")
        G0Fs.Text = EDM.Cal.g0fs.ToString("X4")

        G1P0.Text = EDM.Cal.g1p0.ToString("X4")
        G1N0.Text = EDM.Cal.g1n0.ToString("X4")
        G1Cal.Text = EDM.Cal.g1cal.ToString("X4")
        G1Fs.Text = EDM.Cal.g1fs.ToString("X4")

        G2P0.Text = EDM.Cal.g2p0.ToString("X4")
        G2N0.Text = EDM.Cal.g2n0.ToString("X4")
        G2Cal.Text = EDM.Cal.g2cal.ToString("X4")
        G2Fs.Text = EDM.Cal.g2fs.ToString("X4")

        ' The amps readings are written only when EDM.Version is 103 or higher; otherwise AMPS1
        ' and AMPS2 keep their existing text.
        If EDM.Version >= 103 Then
            AMPS1.Text = EDM.Cfg.amps1_rdg.ToString("X4")
            AMPS2.Text = EDM.Cfg.amps2_rdg.ToString("X4")
        End If

        MAP.Text = EDM.Cfg.map_rdg.ToString("X4")
        OILP.Text = EDM.Cfg.oilp_rdg.ToString("X4")
        FP.Text = EDM.Cfg.fuelp_rdg.ToString("X4")

    End Sub
End Class
