' Binds the engine-monitor configuration in EDM.Cfg to a panel of checkboxes, radio buttons, combo
' boxes and numeric inputs, in both directions. LoadProbeData copies the configuration into the
' controls and sets their visibility from the cylinder count, model, firmware version and turbine
' setting. On a primary unit it also disables controls whose settings are flagged primary. It must
' run before edits take effect, because clearing LoadingForm is what lets the change handlers
' write back; each handler then copies one control into EDM.Cfg or EDM. The CDT, CRB and IAT boxes
' and the five fuel pressure boxes depend on each other, so their handlers call shared helpers
' that set the other boxes and, for fuel pressure, rescale the gauge 8 limit table.
Imports WizardPanel
Public Class ExpertCfg
    Inherits FullPanel

    ''' <summary>
    ''' Number (1 to 5) of the fuel pressure box currently treated as selected, or -1 for none;
    ''' SetFPEnable compares each clicked box against it to tell a selection from a deselection.
    ''' </summary>
    Private FPSensor As Integer = -1
    ''' <summary>
    ''' While True, every change handler returns without touching the configuration, so control
    ''' updates made in code are not echoed back. It starts True, so handlers ignore changes until
    ''' the first LoadProbeData completes, and SetFPEnable also raises it as a reentrancy guard.
    ''' </summary>
    Private LoadingForm As Boolean = True

    ''' <summary>
    ''' Sets Enabled to the inverse of is_primary, so the same call both locks a control whose
    ''' primary flag is set and re-enables one whose flag is off; any exception is only logged.
    ''' </summary>
    Private Sub LockPrimaryCtl(ByRef ctl As System.Windows.Forms.Control, ByVal is_primary As Boolean)
        Try
            ctl.Enabled = Not is_primary
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the controls from the configuration with LoadingForm raised, so the Checked,
    ''' SelectedIndex and Value assignments below raise change events that return at once instead of
    ''' writing back. An exception aborts the rest of the load, but it is caught and LoadingForm is
    ''' still cleared at the end.
    ''' </summary>
    Sub LoadProbeData()
        ' True for firmware versions up to and including 107777; used at the end to disable fuel
        ' pressure boxes 1, 3 and 5.
        Dim sensor8Locked As Boolean = IIf(EDM.FullVersion > 107777, False, True)
        LoadingForm = True
        Try
            cbCHT1.Checked = EDM.Cfg.CHT_Enabled(1)
            cbCHT2.Checked = EDM.Cfg.CHT_Enabled(2)
            cbCHT3.Checked = EDM.Cfg.CHT_Enabled(3)
            cbCHT4.Checked = EDM.Cfg.CHT_Enabled(4)
            cbCHT5.Checked = EDM.Cfg.CHT_Enabled(5)
            cbCHT6.Checked = EDM.Cfg.CHT_Enabled(6)
            cbCHT7.Checked = EDM.Cfg.CHT_Enabled(7)
            cbCHT8.Checked = EDM.Cfg.CHT_Enabled(8)
            cbCHT9.Checked = EDM.Cfg.CHT_Enabled(9)
            cbEGT1.Checked = EDM.Cfg.EGT_Enabled(1)
            cbEGT2.Checked = EDM.Cfg.EGT_Enabled(2)
            cbEGT3.Checked = EDM.Cfg.EGT_Enabled(3)
            cbEGT4.Checked = EDM.Cfg.EGT_Enabled(4)
            cbEGT5.Checked = EDM.Cfg.EGT_Enabled(5)
            cbEGT6.Checked = EDM.Cfg.EGT_Enabled(6)
            cbEGT7.Checked = EDM.Cfg.EGT_Enabled(7)
            cbEGT8.Checked = EDM.Cfg.EGT_Enabled(8)
            cbEGT9.Checked = EDM.Cfg.EGT_Enabled(9)

            ' Channels 5 to 9 appear only when the cylinder count reaches them: with 6 cylinders
            ' boxes 1 to 6 show, with 8 cylinders boxes 1 to 8. Hidden boxes were still loaded
            ' above, so their stored values are kept.
            cbEGT5.Visible = IIf(EDM.Cylinders > 4, True, False)
            cbEGT6.Visible = IIf(EDM.Cylinders > 4, True, False)
            cbEGT7.Visible = IIf(EDM.Cylinders > 6, True, False)
            cbEGT8.Visible = IIf(EDM.Cylinders > 7, True, False)
            cbEGT9.Visible = IIf(EDM.Cylinders > 8, True, False)
            cbCHT5.Visible = IIf(EDM.Cylinders > 4, True, False)
            cbCHT6.Visible = IIf(EDM.Cylinders > 4, True, False)
            cbCHT7.Visible = IIf(EDM.Cylinders > 6, True, False)
            cbCHT8.Visible = IIf(EDM.Cylinders > 7, True, False)
            cbCHT9.Visible = IIf(EDM.Cylinders > 8, True, False)

            ' This runs before the TIT2 and CDT boxes are loaded, so on engines above six
            ' cylinders the config is forced off first and the hidden boxes then load unchecked.
            If EDM.Cylinders > 6 Then
                EDM.Cfg.TIT2_Enable = False
                EDM.Cfg.CDT_Enable = False
                cbTIT2.Visible = False
                cbCDT.Visible = False
            Else
                cbTIT2.Visible = True
                cbCDT.Visible = True
            End If

            cbRPM.Checked = EDM.Cfg.RPM_Enable
            cbMAP.Checked = EDM.Cfg.MAP_Enable
            cbTIT1.Checked = EDM.Cfg.TIT1_Enable
            cbTIT2.Checked = EDM.Cfg.TIT2_Enable
            cbIAT.Checked = EDM.Cfg.IAT_Enable
            cbCDT.Checked = EDM.Cfg.CDT_Enable
            cbDiesel.Checked = EDM.Cfg.Diesel_Enable

            ' Celsius is set first as the fallback; the Fahrenheit button is then set from
            ' EGT_Is_F.
            rbEGT_In_C.Checked = True
            rbEGT_In_F.Checked = EDM.Cfg.EGT_Is_F
            rbEgtIn1s.Checked = EDM.Cfg.EGT_In_Ones

            cbOilT.Checked = EDM.Cfg.OilT_Enable
            cbOilP.Checked = EDM.Cfg.OilP_Enable
            cbFuelFlow.Checked = EDM.Cfg.FuelF_Enable
            cbAmps1.Checked = EDM.Cfg.Amp1_Enable
            cbAmps2.Checked = EDM.Cfg.Amp2_Enable
            cbVolts1.Checked = EDM.Cfg.Bat1_Enable
            cbVolts2.Checked = EDM.Cfg.Bat2_Enable

            rbOatF.Checked = EDM.Cfg.OAT_Is_F
            rbOatC.Checked = Not EDM.Cfg.OAT_Is_F
            rbNo_OAT.Checked = Not EDM.Cfg.OAT_Enable

            'Set Probes Page - Exhaust Gas - CRB or IAT & CDT
            cbCRB.Checked = False
            ' Firmware older than 107858 has no CRB box, and the CDT box takes its label from
            ' GetLabel(2). On that firmware a CDT with IAT off is read as a CRB selection, which
            ' is the same pair that SelectCRB and the CRB handler write.
            If EDM.FullVersion < 107858 Then
                cbCDT.Text = GetLabel(2)
                cbCRB.Visible = False 'Hide this unless using FW 107858 or higher

                'Simulate RSP-632Z behavior
                If EDM.Cfg.CDT_Enable And (EDM.Cfg.IAT_Enable = False) Then
                    cbCRB.Checked = True
                Else
                    cbCDT.Checked = EDM.Cfg.CDT_Enable
                End If
            Else
                ' On newer firmware CRB_Enable takes precedence over CDT_Enable. If neither is
                ' set, both boxes stay unchecked, since cbCRB was cleared above and cbCDT was
                ' loaded from a false CDT_Enable.
                cbCRB.Visible = True
                If EDM.Cfg.CRB_Enable Then
                    cbCRB.Checked = True
                    cbCDT.Checked = False
                ElseIf EDM.Cfg.CDT_Enable Then
                    cbCDT.Checked = True
                    cbCRB.Checked = False
                End If
            End If


            ' All five boxes are cleared before one is set, so at most one is checked after
            ' loading. An FPTransducer outside 1 to 5 leaves none checked even when fuel pressure
            ' is enabled.
            cbFP1.Checked = False
            cbFP2.Checked = False
            cbFP3.Checked = False
            cbFP4.Checked = False
            cbFP5.Checked = False
            If EDM.Cfg.FuelP_Enable Then
                Select Case EDM.Cfg.FPTransducer
                    Case 1 : cbFP1.Checked = True
                    Case 2 : cbFP2.Checked = True
                    Case 3 : cbFP3.Checked = True
                    Case 4 : cbFP4.Checked = True
                    Case 5 : cbFP5.Checked = True
                End Select
            End If
            ' The loaded box counts as selected, so one click on it deselects it.
            FPSensor = IIf(EDM.Cfg.FuelP_Enable, EDM.Cfg.FPTransducer, -1)


            cbDifF.Checked = EDM.Cfg.Differential_Fuel_Enable
            cbDiesel.Checked = EDM.Cfg.Diesel_Enable

            rbTripMPG.Checked = EDM.Cfg.Trip_Fuel_Mode

            ' Index 0 means carbureted and index 1 anything else; the carburetor filter list is
            ' usable only for carbureted engines, matching cboFuelSystem_SelectedIndexChanged.
            cboFuelSystem.SelectedIndex = IIf(EDM.Cfg.Carbureted, 0, 1)   'SHOW_CONFIG_STEP_ENGINE_TYPE
            If EDM.Cfg.Carbureted Then   'SHOW_CONFIG_STEP_CARB_FILTER
                cboCarbFilter.Enabled = True
            Else      'SHOW_CONFIG_STEP_INJECTOR_MAP
                cboCarbFilter.Enabled = False
            End If

            DisplayProtocol.Text = IIf(EDM.Cfg.TELVERIA_Datastream_Enable, _
                                       "TELVERIA Data Stream Protocol", _
                                       "ASCII Protocol")

            tbEDMType.Text = EDM.ModelName

            ' If assigning the stored gpscode throws, for example for an index outside the list,
            ' the box falls back to index 0, the status bar reports it and the thread blocks for
            ' one second. The same pattern follows for the carb filter, the datalog rate (default
            ' 3) and the scan rate (default 4).
            Try
                cboGpsType.SelectedIndex = EDM.Cfg.gpscode
            Catch ex As Exception
                cboGpsType.SelectedIndex = 0
                Status = "Error loading gps code setting"
                System.Threading.Thread.Sleep(1000)
            End Try

            ' Model 950 hides the MPG, scan rate and GPS controls and shows GPS index 0; because
            ' LoadingForm is still True, this does not change gpscode in the configuration.
            If EDM.ModelNumber = 950 Then
                gbMPG.Visible = False
                gbScanRate.Visible = False
                cboGpsType.SelectedIndex = 0
                cboGpsType.Visible = False
                lblGPSCode.Visible = False
            Else
                gbMPG.Visible = True
                gbScanRate.Visible = True
                cboGpsType.Visible = True
                lblGPSCode.Visible = True
            End If

            Try
                ' carbfilt is stored 1-based and the list is 0-based: carbfilt 3 selects index 2,
                ' and cboCarbFilter_SelectedIndexChanged adds the 1 back.
                cboCarbFilter.SelectedIndex = EDM.Cfg.carbfilt - 1
            Catch ex As Exception
                cboCarbFilter.SelectedIndex = 0
                Status = "Error loading carb response filter setting"
                System.Threading.Thread.Sleep(1000)
            End Try

            Try
                DatalogRate.Value = EDM.Cfg.rectime
            Catch ex As Exception
                DatalogRate.Value = 3
                Status = "Error loading datalog rate setting"
                System.Threading.Thread.Sleep(1000)
            End Try

            Try
                AutoscanRate.Value = EDM.Cfg.scanrate
            Catch ex As Exception
                AutoscanRate.Value = 4
                Status = "Error loading auto scan setting"
                System.Threading.Thread.Sleep(1000)
            End Try

            ' Turbine monitors bring the turbine panel to the front and hide the fuel, piston and
            ' turbo panels; piston monitors do the reverse. The turbine boxes are loaded only in
            ' the turbine case.
            If EDM.Cfg.Turbine_EDM Then
                cbN1.Checked = EDM.Cfg.Ng_Enable
                cbN2.Checked = EDM.Cfg.Np_Enable
                cbITT.Checked = EDM.Cfg.ITT_Enable
                cbTorque.Checked = EDM.Cfg.Torque_Enable
                cbTorquePSI.Checked = EDM.Cfg.TorqueInPSI
                FuelPanel.Visible = False
                PistonPanel.Visible = False
                TurboPanel.Visible = False
                TurbinePanel.BringToFront()
                TurbinePanel.Visible = True

                If EDM.Cfg.Turbine_EDM Then
                    gbEGTResolution.Text = "ITT Resolution"
                End If

            Else
                FuelPanel.Visible = True
                PistonPanel.Visible = True
                TurboPanel.Visible = True
                TurbinePanel.SendToBack()
                TurbinePanel.Visible = False
            End If
            ' RPM and MAP boxes are hidden on turbine monitors but were still loaded from the
            ' configuration above.
            cbRPM.Visible = Not EDM.Cfg.Turbine_EDM
            cbMAP.Visible = Not EDM.Cfg.Turbine_EDM

            ' Only on a primary unit: each control is disabled when its matching primary flag is
            ' set and enabled otherwise. The volts, oil and fuel pressure boxes lock if either the
            ' high or the low flag is set, and the CRB box follows the CDT flag.
            If EDM.Cfg.IsPrimary Then
                LockPrimaryCtl(cbAmps1, EDM.Cfg.AMP1_Primary)
                LockPrimaryCtl(cbAmps2, EDM.Cfg.AMP2_Primary)
                LockPrimaryCtl(cbVolts1, EDM.Cfg.BUS1_Hi_Primary Or EDM.Cfg.BUS1_Lo_Primary)
                LockPrimaryCtl(cbVolts2, EDM.Cfg.BUS2_Hi_Primary Or EDM.Cfg.BUS2_Lo_Primary)
                LockPrimaryCtl(cbCDT, EDM.Cfg.CDT_Primary)
                LockPrimaryCtl(cbCRB, EDM.Cfg.CDT_Primary)
                LockPrimaryCtl(cbCHT1, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbCHT2, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbCHT3, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbCHT4, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbCHT5, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbCHT6, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbCHT7, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbCHT8, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbCHT9, EDM.Cfg.CHT_Primary)
                LockPrimaryCtl(cbEGT1, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbEGT2, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbEGT3, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbEGT4, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbEGT5, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbEGT6, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbEGT7, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbEGT8, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbEGT9, EDM.Cfg.EGT_Primary)
                LockPrimaryCtl(cbFuelFlow, EDM.Cfg.FFLW_Primary)
                LockPrimaryCtl(cbDifF, EDM.Cfg.FFLW_Primary)             'differential fuel flow
                ' Fuel pressure boxes are locked or unlocked only when PrimaryCfgLocked() returns
                ' True; otherwise they keep their current Enabled state.
                If PrimaryCfgLocked() Then

                    LockPrimaryCtl(cbFP1, EDM.Cfg.FP_HI_Primary Or EDM.Cfg.FP_LO_Primary)
                    LockPrimaryCtl(cbFP2, EDM.Cfg.FP_HI_Primary Or EDM.Cfg.FP_LO_Primary)
                    LockPrimaryCtl(cbFP3, EDM.Cfg.FP_HI_Primary Or EDM.Cfg.FP_LO_Primary)
                    LockPrimaryCtl(cbFP4, EDM.Cfg.FP_HI_Primary Or EDM.Cfg.FP_LO_Primary)
                    LockPrimaryCtl(cbFP5, EDM.Cfg.FP_HI_Primary Or EDM.Cfg.FP_LO_Primary)
                End If
                LockPrimaryCtl(cbIAT, EDM.Cfg.IAT_Primary)
                LockPrimaryCtl(cbITT, EDM.Cfg.ITT_Primary)
                LockPrimaryCtl(cbMAP, EDM.Cfg.MAP_Primary)
                LockPrimaryCtl(cbN1, EDM.Cfg.Ng_Primary)
                LockPrimaryCtl(cbN2, EDM.Cfg.Np_Primary)
                LockPrimaryCtl(rbNo_OAT, EDM.Cfg.OAT_Primary)
                LockPrimaryCtl(cbOilP, EDM.Cfg.OILP_Hi_Primary Or EDM.Cfg.OILP_Lo_Primary)
                LockPrimaryCtl(cbOilT, EDM.Cfg.OILT_Hi_Primary Or EDM.Cfg.OILT_Lo_Primary)
                LockPrimaryCtl(cbRPM, EDM.Cfg.RPM_Primary)
                LockPrimaryCtl(cbTIT1, EDM.Cfg.TIT1_Primary)
                LockPrimaryCtl(cbTorque, EDM.Cfg.TORQ_Primary)
                ' Fuel system, the engine temperature group and the diesel box depend only on
                ' PrimaryCfgLocked(), not on a per-probe flag.
                LockPrimaryCtl(cboFuelSystem, PrimaryCfgLocked())
                LockPrimaryCtl(gbEngTemp, PrimaryCfgLocked())
                LockPrimaryCtl(cbDiesel, PrimaryCfgLocked())

            End If

            ' This writes the configuration after rbEgtIn1s was already loaded from it, so the
            ' button keeps showing the earlier stored value.
            If AutoLoad Then
                'The EGT resolution default for auto-scans should be in 1's
                'but if we're not in autoscan load real settings from EDM.
                EDM.Cfg.EGT_In_Ones = True
            End If

            Status = "Probe data loaded"

            ' Runs after the primary locks, so on firmware up to 107777 boxes 1, 3 and 5 end up
            ' disabled whatever the primary flags say.
            If sensor8Locked Then
                LockPrimaryCtl(cbFP1, True)
                LockPrimaryCtl(cbFP3, True)
                LockPrimaryCtl(cbFP5, True)
            End If

        Catch ex As Exception
            DbgOut(ex.ToString)
            Status = "Error loading expert probe data"
            System.Threading.Thread.Sleep(1000)
        End Try
        ' Reached even after a caught error, so the handlers resume writing back.
        LoadingForm = False
    End Sub


    ''' <summary>
    ''' Reads and writes the status bar text of the parent Wizard. If Parent is missing or is not a
    ''' Wizard, the getter returns an empty string and the setter is ignored.
    ''' </summary>
    Private Property Status() As String
        Get
            Try
                Dim wiz As Wizard = Parent
                Return wiz.StatusBar1.Text
            Catch ex As Exception
                Return ""
            End Try
        End Get

        Set(ByVal Value As String)
            Try
                Dim wiz As Wizard = Parent
                wiz.StatusBar1.Text = Value
            Catch ex As Exception
            End Try
        End Set
    End Property


#Region "   Probes Page"


    ''' <summary>
    ''' Each EGT and CHT handler copies its box into the same-numbered slot of EGT_Enabled or
    ''' CHT_Enabled, so box n always maps to index n, from 1 to 9.
    ''' </summary>
    Private Sub cbEGT1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(1) = cbEGT1.Checked
    End Sub

    Private Sub cbEGT2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(2) = cbEGT2.Checked
    End Sub

    Private Sub cbEGT3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT3.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(3) = cbEGT3.Checked
    End Sub

    Private Sub cbEGT4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT4.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(4) = cbEGT4.Checked
    End Sub

    Private Sub cbEGT5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT5.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(5) = cbEGT5.Checked
    End Sub

    Private Sub cbEGT6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT6.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(6) = cbEGT6.Checked
    End Sub

    Private Sub cbEGT7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT7.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(7) = cbEGT7.Checked
    End Sub

    Private Sub cbEGT8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT8.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(8) = cbEGT8.Checked
    End Sub

    Private Sub cbEGT9CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEGT9.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_Enabled(9) = cbEGT9.Checked
    End Sub

    Private Sub cbCHT1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(1) = cbCHT1.Checked
    End Sub

    Private Sub cbCHT2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(2) = cbCHT2.Checked
    End Sub

    Private Sub cbCHT3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT3.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(3) = cbCHT3.Checked
    End Sub

    Private Sub cbCHT4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT4.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(4) = cbCHT4.Checked
    End Sub

    Private Sub cbCHT5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT5.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(5) = cbCHT5.Checked
    End Sub

    Private Sub cbCHT6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT6.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(6) = cbCHT6.Checked
    End Sub


    Private Sub cbCHT7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT7.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(7) = cbCHT7.Checked
    End Sub

    Private Sub cbCHT8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT8.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(8) = cbCHT8.Checked
    End Sub

    Private Sub cbCHT9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHT9.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.CHT_Enabled(9) = cbCHT9.Checked
    End Sub

    ''' <summary>
    ''' Logs the CDT, CRB and IAT flags and the gauge 2 label after every change to those three
    ''' boxes, including changes made while loading.
    ''' </summary>
    Private Sub DumpCDT_Info()
        DbgOut("---------------------------------")
        DbgOut("EDM.Cfg.CDT_Enable = " & EDM.Cfg.CDT_Enable)
        DbgOut("EDM.Cfg.CRB_Enable = " & EDM.Cfg.CRB_Enable)
        DbgOut("EDM.Cfg.IAT_Enable = " & EDM.Cfg.IAT_Enable)
        DbgOut("CDT_LABEL = " & GetLabel(2))
        DbgOut("CDT_is_CRB = " & EDM.CDT_is_CRB)
    End Sub

    ''' <summary>
    ''' Setting the boxes raises their handlers before the config lines below run, so the values
    ''' written here override whatever those nested handlers stored. On firmware older than 107858 a
    ''' CRB is stored as CDT_Enable True, with turning IAT off left to the caller; newer firmware
    ''' has its own CRB_Enable flag.
    ''' </summary>
    Private Sub SelectCRB()
        'This routine does not update the probes page
        'Call UpdatePorbesPage after this function if 
        'you need it to be updated.
        Try
            cbCRB.Checked = True
            cbCDT.Checked = False
            If EDM.FullVersion < 107858 Then
                EDM.Cfg.CDT_Enable = True
            Else
                EDM.Cfg.CRB_Enable = True
                EDM.Cfg.CDT_Enable = False
            End If
            ' Gauge 2 is shared by CDT and CRB, and only its label changes here. Any error in this
            ' routine is discarded.
            EDM.Gauges(2).Label = "CRB"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears CRB and sets CDT in both the controls and the configuration. The nested cbCDT handler
    ''' may call back into this routine, but the second pass finds both boxes already in place,
    ''' raises no further events from them, and the recursion ends. On firmware older than 107858
    ''' IAT is also switched on, since LoadProbeData reads a CDT with IAT off as a CRB there.
    ''' </summary>
    Private Sub SelectCDT()
        'This routine does not update the probes page
        'Call UpdatePorbesPage after this function if 
        'you need it to be updated.
        Try
            cbCRB.Checked = False
            cbCDT.Checked = True
            EDM.Cfg.CDT_Enable = True
            EDM.Cfg.CRB_Enable = False
            If EDM.FullVersion < 107858 Then
                cbIAT.Checked = True
                EDM.Cfg.IAT_Enable = True
            End If
            EDM.Gauges(2).Label = "CDT"
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' WasCRB is read before anything changes, so gauge 2 defaults are reloaded only when a CRB is
    ''' replaced by a CDT. Unchecking only clears CDT_Enable.
    ''' </summary>
    Private Sub cbCDT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCDT.CheckedChanged
        If Not LoadingForm Then
            Dim WasCRB As Boolean = cbCRB.Checked
            'This routine does not update the probes page
            'Call UpdatePorbesPage after this function if 
            'you need it to be updated.
            EDM.Cfg.CDT_Enable = cbCDT.Checked
            If cbCDT.Checked Then 'We're going to replace a CRB with a CDT
                SelectCDT()
                If WasCRB Then EDM.LoadGaugeDefaults(2)
            Else
                EDM.Cfg.CDT_Enable = False
            End If
            EDM.DisplayChanged = True
        End If
        DumpCDT_Info()
    End Sub
    ''' <summary>
    ''' Checking CRB also turns IAT off in the configuration and the box. When IAT was checked, that
    ''' raises cbIAT_CheckedChanged, which on older firmware calls SelectCRB again with the same
    ''' result. Gauge 2 defaults are reloaded only when the CDT box was checked before.
    ''' </summary>
    Private Sub cbCRB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCRB.CheckedChanged
        If Not LoadingForm Then
            Dim WasCDT As Boolean = cbCDT.Checked
            'This routine does not update the probes page
            'Call UpdatePorbesPage after this function if 
            'you need it to be updated.
            EDM.Cfg.CRB_Enable = cbCRB.Checked
            If cbCRB.Checked Then 'We're going to replace a CDT with a CRB
                SelectCRB()
                EDM.Cfg.IAT_Enable = False
                cbIAT.Checked = False
                If WasCDT Then EDM.LoadGaugeDefaults(2)
            Else
                EDM.Cfg.CRB_Enable = False
            End If
            EDM.DisplayChanged = True
        End If
        DumpCDT_Info()
    End Sub
    ''' <summary>
    ''' OldState decides whether gauge 2 defaults are reloaded. Turning IAT on captures whether a
    ''' CRB was shown and converts it to a CDT. Turning IAT off captures whether the CDT box was
    ''' checked before the change, and on firmware older than 107858 with CDT enabled the CDT then
    ''' becomes a CRB. Example: old firmware, CDT checked, IAT unchecked gives OldState True,
    ''' SelectCRB runs and gauge 2 defaults reload.
    ''' </summary>
    Private Sub cbIAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIAT.CheckedChanged
        If Not LoadingForm Then
            Dim OldState As Boolean = cbCRB.Checked
            EDM.Cfg.IAT_Enable = cbIAT.Checked
            If cbIAT.Checked Then
                If cbCRB.Checked Then 'We're going to replace the CRB
                    SelectCDT() 'with a CDT
                End If
            Else
                OldState = cbCDT.Checked
                If EDM.FullVersion < 107858 And EDM.Cfg.CDT_Enable Then SelectCRB()
            End If
            If OldState Then
                EDM.LoadGaugeDefaults(2)
                EDM.DisplayChanged = True
            End If
        End If
        DumpCDT_Info()
    End Sub

    Private Sub cbTIT1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTIT1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.TIT1_Enable = cbTIT1.Checked
    End Sub

    Private Sub cbTIT2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTIT2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.TIT2_Enable = cbTIT2.Checked
    End Sub

    Private Sub cbRPM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRPM.CheckedChanged

        If LoadingForm Then Exit Sub
        EDM.Cfg.RPM_Enable = cbRPM.Checked
    End Sub

    Private Sub cbMAP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMAP.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.MAP_Enable = cbMAP.Checked
    End Sub

    Private Sub cbOilP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOilP.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.OilP_Enable = cbOilP.Checked
    End Sub

    Private Sub cbOilT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOilT.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.OilT_Enable = cbOilT.Checked
    End Sub

    Private Sub cbFuelFlow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFuelFlow.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.FuelF_Enable = cbFuelFlow.Checked
    End Sub

    Private Sub cbAmps1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAmps1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Amp1_Enable = cbAmps1.Checked
    End Sub

    Private Sub cbVolts1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVolts1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Bat1_Enable = cbVolts1.Checked
    End Sub

    Private Sub cbAmps2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAmps2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Amp2_Enable = cbAmps2.Checked
    End Sub

    Private Sub cbVolts2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVolts2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Bat2_Enable = cbVolts2.Checked
    End Sub

#End Region

    Private Sub cbDifF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDifF.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Differential_Fuel_Enable = cbDifF.Checked
    End Sub

#Region "  Options Page  "


    Private Sub rbTripMPG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTripMPG.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Trip_Fuel_Mode = rbTripMPG.Checked
    End Sub

    ''' <summary>
    ''' Index 0 stores Carbureted True and any other index False, and the carburetor filter list is
    ''' enabled to match, as in LoadProbeData.
    ''' </summary>
    Private Sub cboFuelSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFuelSystem.SelectedIndexChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Carbureted = IIf(cboFuelSystem.SelectedIndex = 0, True, False)
        If EDM.Cfg.Carbureted Then   'SHOW_CONFIG_STEP_CARB_FILTER
            cboCarbFilter.Enabled = True
        Else      'SHOW_CONFIG_STEP_INJECTOR_MAP
            cboCarbFilter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shared by all three OAT buttons: OAT_Is_F follows the Fahrenheit button, and OAT is enabled
    ''' while either unit button is checked. Example: choosing rbNo_OAT stores OAT_Is_F False and
    ''' OAT_Enable False.
    ''' </summary>
    Private Sub rbOat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOatF.CheckedChanged, rbOatC.CheckedChanged, rbNo_OAT.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.OAT_Is_F = rbOatF.Checked
        If rbOatC.Checked Or rbOatF.Checked Then
            EDM.Cfg.OAT_Enable = True
        Else
            EDM.Cfg.OAT_Enable = False
        End If
    End Sub

    Private Sub rbEGT_In_F_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEGT_In_F.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.EGT_in_F = rbEGT_In_F.Checked
    End Sub

    Private Sub rbEgtIn1s_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEgtIn1s.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.EGT_In_Ones = rbEgtIn1s.Checked
    End Sub

    Private Sub cbDiesel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDiesel.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Diesel_Enable = cbDiesel.Checked
    End Sub

    Private Sub cbNg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbN1.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Ng_Enable = cbN1.Checked
    End Sub

    Private Sub cbNp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbN2.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Np_Enable = cbN2.Checked
    End Sub

    Private Sub cbITT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbITT.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.ITT_Enable = cbITT.Checked
    End Sub

    Private Sub cbTorque_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTorque.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.Torque_Enable = cbTorque.Checked
    End Sub

    Private Sub cboCarbFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCarbFilter.SelectedIndexChanged
        If LoadingForm Then Exit Sub
        ' Converts the 0-based list index back to the 1-based carbfilt, so index 0 stores 1.
        EDM.Cfg.carbfilt = cboCarbFilter.SelectedIndex + 1
    End Sub

    Private Sub cboGpsType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGpsType.SelectedIndexChanged
        If LoadingForm Then Exit Sub
        ' Index 5 is never stored. Selecting it moves the selection to 6, which raises this
        ' handler again and stores 6, and the outer call then stores 6 as well.
        If cboGpsType.SelectedIndex = 5 Then cboGpsType.SelectedIndex = 6
        EDM.Cfg.gpscode = cboGpsType.SelectedIndex
    End Sub

    Private Sub DatalogRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatalogRate.ValueChanged
        If LoadingForm Then Exit Sub
        ' Convert.ToInt32 rounds a fractional Value to the nearest integer, with halves going to
        ' the even neighbour.
        EDM.Cfg.rectime = Convert.ToInt32(DatalogRate.Value)
    End Sub

    Private Sub AutoscanRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoscanRate.ValueChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.scanrate = Convert.ToInt32(AutoscanRate.Value)
    End Sub

    ' Uneditable combo box
    Private Sub tbEDMTyp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbEDMType.KeyPress, DisplayProtocol.KeyPress
        ' Marking every key press as handled discards typed characters, so these boxes cannot be
        ' edited from the keyboard.
        e.Handled = True
    End Sub

    Private Sub cboFuelSystem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFuelSystem.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboGpsType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboGpsType.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboCarbFilter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCarbFilter.KeyPress
        e.Handled = True
    End Sub

    Private Sub tbEDMType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEDMType.TextChanged
        ' Any text change is overwritten with the model name, so the box keeps showing
        ' EDM.ModelName.
        tbEDMType.Text = EDM.ModelName

    End Sub

#End Region
    Private Sub cbTorquePSI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTorquePSI.CheckedChanged
        If LoadingForm Then Exit Sub
        EDM.Cfg.TorqueInPSI = cbTorquePSI.Checked
    End Sub
    ''' <summary>
    ''' Makes the five fuel pressure boxes behave as a group in which at most one is checked and
    ''' clicking the checked one clears it. It raises LoadingForm itself, so the check changes it
    ''' makes re-enter only as no-ops, and it does nothing when called during LoadProbeData.
    ''' Example: with FPSensor 2, checking box 4 stores FPTransducer 4, enables fuel pressure and
    ''' leaves only box 4 checked, while clicking box 2 instead disables fuel pressure and leaves
    ''' every box clear.
    ''' </summary>
    Private Sub SetFPEnable(ByVal fpval As Integer)
        If Not LoadingForm Then
            ' Holds the transducer number from before this change rather than a flag; the
            ' rescaling tests below compare it with fpval.
            Dim FPReadingIsF As Integer = EDM.Cfg.FPTransducer
            Dim ptr As Integer
            Dim gauge8 As Gauge = EDM.Gauges(8)
            ' The limit table of gauge 8, rescaled in place below when the transducer moves
            ' between the two groups.
            Dim FPLimits As LimitData = EDM.Limits(gauge8.DispCfg.limit_idx)

            'Prevents us from entering SetFPEnable from 
            'changing values in cbFP#_CheckedChanged
            LoadingForm = True

            'Verify that we're not just clicking off to deselect
            If fpval = FPSensor Then fpval = -1

            'Uncheck all sensors
            cbFP1.Checked = False
            ' By this point an unchecking event of the selected box, which arrives with its own
            ' number equal to FPSensor, has been turned into -1, meaning deselect.
            cbFP2.Checked = False
            cbFP3.Checked = False
            cbFP4.Checked = False
            cbFP5.Checked = False

            'Make settings changes
            If fpval > 0 And fpval < 6 Then
                ' Only 1 to 5 are stored; for -1 FPTransducer keeps its old value and the Case
                ' Else below turns fuel pressure off.
                EDM.Cfg.FPTransducer = fpval
                EDM.Cfg.FuelP_Enable = True
            End If

            'Turn it back on
            Select Case fpval
                Case 1 : cbFP1.Checked = True
                Case 2 : cbFP2.Checked = True
                Case 3 : cbFP3.Checked = True
                Case 4 : cbFP4.Checked = True
                Case 5 : cbFP5.Checked = True
                Case Else : EDM.Cfg.FuelP_Enable = False
            End Select

            'If we changed from pressure to vacuum, then correct data.
            'Note that FPTransducer reports pressure for 1-4, and
            'vacuum for 5
            If FPReadingIsF < 3 And fpval > 2 AndAlso FPReadingIsF > 0 Then
                ' In this test transducers 1 and 2 form one group and 3 to 5 the other: moving
                ' between groups rescales, moving within one does not. Here 1 or 2 changing to 3,
                ' 4 or 5 divides each limit by 10. A deselection, or a previous value of 0 or
                ' less, never rescales.
                For ptr = 0 To FPLimits.RangeCnt - 1
                    ' Limits are rescaled by 10 with rounding: 147 becomes (147 + 5) \ 10 = 15.
                    ' The decimal flag in bit 0 of dp_loc is cleared so
                    ' the display stays consistent.
                    FPLimits(ptr) = CShort((FPLimits(ptr) + 5) \ 10)
                Next ptr
                ' And Not 1 clears only bit 0 of dp_loc and keeps the other bits.
                gauge8.DispCfg.dp_loc = gauge8.DispCfg.dp_loc And Not 1
                EDM.DisplayChanged = True
            End If

            'If we changed from vacuum to pressure, then correct data.
            'Note that FPTransducer reports pressure for 1-4, and
            'vacuum for 5
            If FPReadingIsF > 2 And fpval < 3 AndAlso fpval > 0 Then
                ' The reverse move, from 3, 4 or 5 to 1 or 2, multiplies each limit by 10, so 15
                ' becomes 150, and then sets bit 0 of dp_loc.
                For ptr = 0 To FPLimits.RangeCnt - 1
                    FPLimits(ptr) = CShort((FPLimits(ptr) * 10))
                Next ptr
                gauge8.DispCfg.dp_loc = gauge8.DispCfg.dp_loc Or 1
                EDM.DisplayChanged = True
            End If

            'Update FPLow and FPHi variables based in current
            'low and high limit settings
            If FPLimits.RangeCnt > 2 Then
                ' Entry 1 and the second-to-last entry are copied as the low and high limits: with
                ' RangeCnt 4 these are entries 1 and 2. Tables of two or fewer entries leave fp_lo
                ' and fp_hi unchanged. This runs on every selection, even when nothing was
                ' rescaled.
                EDM.Cfg.fp_lo = FPLimits(1)
                EDM.Cfg.fp_hi = FPLimits(FPLimits.RangeCnt - 2)
            End If

            ' Records the new selection, or -1 after a deselection, so the next click on the same
            ' box is read as a deselection.
            FPSensor = fpval


            'Now we can allow entry back to SetFPEnable from
            'cbFP#_CheckedChanged
            LoadingForm = False
        End If
    End Sub
    ''' <summary>
    ''' Both checking and unchecking a box call SetFPEnable with that box's number; SetFPEnable
    ''' turns the unchecking of the selected box into a deselection.
    ''' </summary>
    Private Sub cbFP1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFP1.CheckedChanged
        SetFPEnable(1)
    End Sub

    Private Sub cbFP2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFP2.CheckedChanged
        SetFPEnable(2)
    End Sub

    Private Sub cbFP3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFP3.CheckedChanged
        SetFPEnable(3)
    End Sub

    Private Sub cbFP4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFP4.CheckedChanged
        SetFPEnable(4)
    End Sub
    Private Sub cbFP5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFP5.CheckedChanged
        SetFPEnable(5)
    End Sub
End Class
