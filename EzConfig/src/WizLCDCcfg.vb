' Keeps a set of display flags in EDM.Cfg and the check boxes on this wizard panel in step.
' LoadData copies each Boolean setting into its box. Each CheckedChanged handler writes its box's
' new state into one setting. The shared LoadingForm flag keeps values pushed in by LoadData from
' being written straight back. Box names do not always match their settings, so each handler's
' body decides which box goes with which setting.
Option Strict Off
Option Explicit On 
Imports WizardPanel

Public Class WizLCDCcfg

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' True only while LoadData fills the boxes, and every handler checks it first. It starts
    ''' False, so a click before any LoadData call goes straight to EDM.Cfg.
    ''' </summary>
    Dim LoadingForm As Boolean

    Public Sub LoadData()

        ' Set before the first assignment because a WinForms CheckBox raises CheckedChanged when
        ' Checked really changes. For example, a box going from unchecked to checked here would
        ' otherwise run its handler and write the value back into EDM.Cfg mid-load.
        LoadingForm = True

        cbStats.Checked = EDM.Cfg.ShowStats
        cbSmoothing.Checked = EDM.Cfg.NoSmoothing
        cbMiroroDisplay.Checked = EDM.Cfg.MIRORO_Display
        cbClock.Checked = EDM.Cfg.Display12HourClock
        cbDbgMsgs.Checked = EDM.Cfg.DisplayDebug
        cbForeAft.Checked = EDM.Cfg.DisplayForeAftTanks
        cbSpare6.Checked = EDM.Cfg.DisplayOption6
        cbSpare7.Checked = EDM.Cfg.DisplayOption7
        cbSpare8.Checked = EDM.Cfg.DisplayOption8
        cbSpare9.Checked = EDM.Cfg.DisplayOption9
        cbCenterTank.Checked = EDM.Cfg.DisplayCenterTank
        cbSpare11.Checked = EDM.Cfg.DisplayOption11
        cbSpare12.Checked = EDM.Cfg.DisplayTwinLabels
        cbMiroroEGTinF.Checked = EDM.Cfg.MIRORO_EGT_In_F
        cbSpare14.Checked = EDM.Cfg.DisplayOption14
        cbSpare15.Checked = EDM.Cfg.DisplayOption15

        ' Cleared only after the last box is filled. Nothing catches errors, so an exception from
        ' any read above leaves it True, and the handlers keep returning early until a later
        ' LoadData completes.
        LoadingForm = False

    End Sub

    ''' <summary>
    ''' Each handler follows this shape: return while loading, otherwise copy this box's Checked
    ''' into a single EDM.Cfg field as soon as its state changes.
    ''' </summary>
    Private Sub cbStats_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStats.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.ShowStats = cbStats.Checked
    End Sub

    Private Sub cbSmoothing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSmoothing.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.NoSmoothing = cbSmoothing.Checked
    End Sub

    Private Sub cbMiroroDisplay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMiroroDisplay.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.MIRORO_Display = cbMiroroDisplay.Checked
    End Sub

    Private Sub cbDbgMsgs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDbgMsgs.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayDebug = cbDbgMsgs.Checked
    End Sub

    Private Sub cbForeAft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbForeAft.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayForeAftTanks = cbForeAft.Checked
    End Sub

    Private Sub cbSpare6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpare6.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayOption6 = cbSpare6.Checked
    End Sub

    Private Sub cbSpare7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpare7.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayOption7 = cbSpare7.Checked
    End Sub

    Private Sub cbSpare8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpare8.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayOption8 = cbSpare8.Checked
    End Sub

    Private Sub cbSpare9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpare9.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayOption9 = cbSpare9.Checked
    End Sub

    Private Sub cbCenterTank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCenterTank.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayCenterTank = cbCenterTank.Checked
    End Sub

    Private Sub cbSpare11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpare11.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayOption11 = cbSpare11.Checked
    End Sub

    ''' <summary>
    ''' This spare-named box holds DisplayTwinLabels, the same field LoadData reads into it, so
    ''' renaming either side must keep the two paired.
    ''' </summary>
    Private Sub cbSpare12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpare12.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayTwinLabels = cbSpare12.Checked
    End Sub

    ''' <summary>
    ''' This handler serves cbMiroroEGTinF despite its name; keep the Handles clause when
    ''' renaming.
    ''' </summary>
    Private Sub cbSpare13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMiroroEGTinF.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.MIRORO_EGT_In_F = cbMiroroEGTinF.Checked
    End Sub

    Private Sub cbSpare14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpare14.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayOption14 = cbSpare14.Checked
    End Sub

    ''' <summary>
    ''' Same shape as the handlers above, storing DisplayOption15, which LoadData also reads into
    ''' this box.
    ''' </summary>
    Private Sub cbSpare15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpare15.CheckedChanged
        If LoadingForm Then Return
        EDM.Cfg.DisplayOption15 = cbSpare15.Checked
    End Sub

End Class
