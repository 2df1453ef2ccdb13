''' <summary>
''' Shows and edits which engine probes are enabled, reading from and writing to the shared EDM.Cfg
''' object as one page of the Wizard. LoadProbeData copies the configuration into the controls and
''' shows the turbine or piston probe set; the CheckedChanged handlers then write each user change
''' back to the matching EDM.Cfg field. The LoadingForm flag links the two: handlers ignore events
''' while it is True, so filling the controls does not write the same values back into the
''' configuration. Controls whose probe is flagged as primary are disabled, and results are reported
''' through the parent Wizard's status bar.
''' </summary>
Public Class WizProbes
    Inherits WizardPanel.WizardPanel
    ''' <summary>
    ''' Starts True so that no handler writes to EDM.Cfg before the first LoadProbeData call has
    ''' finished filling the controls.
    ''' </summary>
    Private LoadingForm As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Disables a check box when its probe is marked primary, so the user cannot change that
    ''' setting. Any exception is sent to DbgOut rather than raised, so one failure does not stop
    ''' the other locks in LoadProbeData.
    ''' </summary>
    Private Sub LockPrimaryCtl( _
        ByRef ctl As CheckBox, _
        ByVal is_primary As Boolean)
        Try
            ctl.Enabled = Not is_primary
        Catch ex As Exception
            DbgOut(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Does the same for a group box, which disables every control inside it at once.
    ''' </summary>
    Private Sub LockPrimaryCtl( _
        ByRef ctl As GroupBox, _
        ByVal is_primary As Boolean)
        Try
            ctl.Enabled = Not is_primary
        Catch ex As Exception
            DbgOut(ex.ToString())
        End Try
    End Sub

    Public Sub LoadProbeData()
        ' Set again on each call so that reloading the page also suppresses the handlers.
        LoadingForm = True

        Try
            'setup the turbine data
            If TurbineMode() Then
                With Turb_Panel
                    .BringToFront()
                    .Visible = True
                End With
                cbITT.Checked = EDM.Cfg.ITT_Enable
                cbTorque.Checked = EDM.Cfg.Torque_Enable
                cbN1.Checked = EDM.Cfg.Ng_Enable
                cbN2.Checked = EDM.Cfg.Np_Enable
                cbTorquePSI.Checked = EDM.Cfg.TorqueInPSI
            Else
                Turb_Panel.SendToBack()
                Turb_Panel.Visible = False

                ' One box covers both CHT and EGT for index 0 and is checked if either is enabled.
                ' For example, CHT False and EGT True gives a checked box.
                cbCHTEGT.Checked = EDM.Cfg.CHT_Enabled( _
                    CByte(0)) Or EDM.Cfg.EGT_Enabled( _
                    CByte(0))
                cbRPM.Checked = EDM.Cfg.RPM_Enable
                cbMAP.Checked = EDM.Cfg.MAP_Enable
                cbTIT.Checked = EDM.Cfg.TIT1_Enable
                cbTIT2.Checked = EDM.Cfg.TIT2_Enable
                cbIAT.Checked = EDM.Cfg.IAT_Enable
                cbCDT.Checked = EDM.Cfg.CDT_Enable
                cbDiesel.Checked = EDM.Cfg.Diesel_Enable
            End If

            ' C is set first and F second. When EGT_Is_F is True and the buttons share a
            ' container, checking F clears C, so exactly one unit ends up selected.
            rbEngTempInC.Checked = True
            rbEngTempInF.Checked = EDM.Cfg.EGT_Is_F

            cbOilT.Checked = EDM.Cfg.OilT_Enable
            cbOilP.Checked = EDM.Cfg.OilP_Enable
            cbFuelP.Checked = EDM.Cfg.FuelP_Enable
            cbFuelFlow.Checked = EDM.Cfg.FuelF_Enable
            cbAmps1.Checked = EDM.Cfg.Amp1_Enable
            cbAmps2.Checked = EDM.Cfg.Amp2_Enable
            cbVolts1.Checked = EDM.Cfg.Bat1_Enable
            cbVolts2.Checked = EDM.Cfg.Bat2_Enable
            rbOatF.Checked = EDM.Cfg.OAT_Is_F
            ' Both OAT buttons are set explicitly from the one flag, so the pair always reflects
            ' OAT_Is_F.
            rbOatC.Checked = Not EDM.Cfg.OAT_Is_F

            'lock in primary ctls
            LockPrimaryCtl(cbAmps1, EDM.Cfg.AMP1_Primary)
            LockPrimaryCtl(cbAmps2, EDM.Cfg.AMP2_Primary)
            ' A bus counts as primary if either its Hi or Lo limit is primary. For example, Hi
            ' False and Lo True disables cbVolts1.
            LockPrimaryCtl(cbVolts1, EDM.Cfg.BUS1_Hi_Primary Or EDM.Cfg.BUS1_Lo_Primary)
            LockPrimaryCtl(cbVolts2, EDM.Cfg.BUS2_Hi_Primary Or EDM.Cfg.BUS2_Lo_Primary)
            LockPrimaryCtl(cbCDT, EDM.Cfg.CDT_Primary)
            LockPrimaryCtl(cbCHTEGT, EDM.Cfg.CHT_Primary _
                Or EDM.Cfg.EGT_Primary)
            LockPrimaryCtl(cbFuelFlow, EDM.Cfg.FFLW_Primary)
            LockPrimaryCtl(cbFuelP, EDM.Cfg.FP_HI_Primary Or EDM.Cfg.FP_LO_Primary)
            LockPrimaryCtl(cbIAT, EDM.Cfg.IAT_Primary)
            LockPrimaryCtl(cbMAP, EDM.Cfg.MAP_Primary)
            LockPrimaryCtl(cbOilP, EDM.Cfg.OILP_Hi_Primary Or EDM.Cfg.OILP_Lo_Primary)
            LockPrimaryCtl(cbOilT, EDM.Cfg.OILT_Hi_Primary Or EDM.Cfg.OILT_Lo_Primary)
            LockPrimaryCtl(cbRPM, EDM.Cfg.RPM_Primary)
            LockPrimaryCtl(cbTIT, EDM.Cfg.TIT1_Primary)
            ' The whole engine-temperature unit group is disabled when PrimaryCfgLocked returns
            ' True.
            LockPrimaryCtl(gbEngTemp, PrimaryCfgLocked())

            Status = "Probe data loaded"
        Catch ex As Exception
            ' Any failure skips the rest of the loading and leaves the page in a partly filled
            ' state, with an error shown instead of the loaded status.
            DbgOut(ex.ToString())

            'Show the status msg for a second...
            'dont let user hit next until this entails the saved status...
            Status = "Error loading probe data page"
            ' Pauses the calling thread for one second while LoadingForm is still True, before the
            ' flag is cleared below.
            System.Threading.Thread.Sleep(1000)  'hack attack...
        End Try
        ' Only from this point do the handlers begin writing changes to EDM.Cfg.
        LoadingForm = False
    End Sub

    ''' <summary>
    ''' Reads and writes the text of the parent Wizard's StatusBar1. The page must be hosted
    ''' directly in a Wizard, or the conversion of Parent fails.
    ''' </summary>
    Private Property Status() As String
        Get
            Dim inst As Wizard = Me.Parent
            Return inst.StatusBar1.Text
        End Get
        Set(ByVal Value As String)
            Dim inst As Wizard = Me.Parent
            inst.StatusBar1.Text = Value
        End Set
    End Property
    Private Sub rbEngTempInF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEngTempInF.CheckedChanged
        ' Only the F button has a handler. When the user picks C and the buttons share a
        ' container, F becomes unchecked, the handler fires with False, and EGT_Is_F becomes
        ' False.
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Is_F = rbEngTempInF.Checked
    End Sub

    Private Sub cbIAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIAT.CheckedChanged
        ' This uses the same guard as the other handlers in a one-line form, so a change is
        ' written only after loading ends.
        If Not LoadingForm Then EDM.Cfg.IAT_Enable = cbIAT.Checked
    End Sub

    Private Sub cbRPM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRPM.CheckedChanged
        If Not LoadingForm Then EDM.Cfg.RPM_Enable = cbRPM.Checked
    End Sub

    Private Sub cbMAP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMAP.CheckedChanged
        If Not LoadingForm Then EDM.Cfg.MAP_Enable = cbMAP.Checked
    End Sub

    Private Sub cbTIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTIT.CheckedChanged
        ' Each probe handler below follows the same pattern. It ignores the event during loading,
        ' then copies the box's checked state straight into its one EDM.Cfg field.
        If LoadingForm Then Exit Sub
        EDM.Cfg.TIT1_Enable = cbTIT.Checked
    End Sub

    Private Sub cbTIT2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTIT2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.TIT2_Enable = cbTIT2.Checked
    End Sub

    Private Sub cbCDT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCDT.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CDT_Enable = cbCDT.Checked
    End Sub

    Private Sub cbDiesel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDiesel.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Diesel_Enable = cbDiesel.Checked
    End Sub

    Private Sub cbOilT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOilT.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.OilT_Enable = cbOilT.Checked
    End Sub

    Private Sub cbOilP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOilP.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.OilP_Enable = cbOilP.Checked
    End Sub

    Private Sub cbFuelP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFuelP.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.FuelP_Enable = cbFuelP.Checked
    End Sub

    Private Sub cbFuelFlow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFuelFlow.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.FuelF_Enable = cbFuelFlow.Checked
    End Sub

    Private Sub cbAmps1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAmps1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Amp1_Enable = cbAmps1.Checked
    End Sub

    Private Sub cbAmps2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAmps2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Amp2_Enable = cbAmps2.Checked
    End Sub

    Private Sub cbVolts1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVolts1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Bat1_Enable = cbVolts1.Checked
    End Sub

    Private Sub cbVolts2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVolts2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Bat2_Enable = cbVolts2.Checked
    End Sub

    Private Sub rbOatF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOatF.CheckedChanged
        ' As with the engine-temperature pair, picking C fires this handler with False, which sets
        ' OAT_Is_F to False.
        If LoadingForm Then Exit Sub
        EDM.Cfg.OAT_Is_F = rbOatF.Checked
    End Sub

    'tubo stuff
    Private Sub cbITT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbITT.CheckedChanged
        ' The turbine handlers write the fields that LoadProbeData reads only in turbine mode.
        ' They fire only if those boxes change.
        If LoadingForm Then Exit Sub
        EDM.Cfg.ITT_Enable = cbITT.Checked
    End Sub

    Private Sub cbTorque_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTorque.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Torque_Enable = cbTorque.Checked
    End Sub

    ''' <summary>
    ''' This handles cbN1 and writes Ng_Enable, matching the pairing used in LoadProbeData.
    ''' </summary>
    Private Sub cbNg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbN1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Ng_Enable = cbN1.Checked
    End Sub

    ''' <summary>
    ''' This handles cbN2 and writes Np_Enable.
    ''' </summary>
    Private Sub cbNp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbN2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Np_Enable = cbN2.Checked
    End Sub

    Private Sub cbTorquePSI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTorquePSI.CheckedChanged
        ' This stores whether torque is shown in PSI and is ignored during loading like the other
        ' handlers.
        If Not LoadingForm Then EDM.Cfg.TorqueInPSI = cbTorquePSI.Checked
    End Sub

End Class
