' Fills the alarm page's limit controls from the connected EDM's configuration and gauge limits,
' using one of two layouts. When TurbineMode() is true, the turbine controls are loaded from one
' set of gauge indices and the TurbineAlarms panel is shown. Otherwise the piston-engine controls
' are loaded from a different set of indices and that panel is hidden. Each control gets its
' scaled limit, a flag from OnDisplay and a Primary setting through LoadAlarmCtl, and HideAlarmCtl
' then shows or hides its row by an enable flag. Units text, decimal places and increments are set
' after both branches, and LoadingForm brackets the whole load.
Partial Public Class WizAlarms
    Inherits WizardPanel.WizardPanel


    Public Sub LoadAlarms()
        ' LoadingForm stays True for the whole load and is only cleared after the Try/Catch, so it
        ' is reset to False even when a caught exception ends the load early.
        LoadingForm = True
        Dim UnitsFactor As Integer
        Dim low_end As Short
        Dim HasCDT As Boolean
        Dim hasmap As Boolean
        Dim temp As Integer

        Try

            UnitsFactor = 10        'assume decimal
            If EDM.Cfg.units_idx > 0 Then UnitsFactor = 1


            If TurbineMode() Then
                low_end = EDM.GetLowLimit(2)
                With HiAmps
                    LoadAlarmCtl(HiAmps, EDM.GetHighLimit(0), Not OnDisplay(MFD_MAP_IDX.AMPS_MAP_IDX), EDM.Cfg.AMP1_Primary)
                End With

                With HiBatt
                    ' VB's / gives a Double, so tenths are kept rather than truncated: a stored
                    ' 145 becomes 14.5.
                    LoadAlarmCtl(HiBatt, EDM.GetHighLimit(20) / 10, Not OnDisplay(MFD_MAP_IDX.TIT_MAP_IDX), EDM.Cfg.BUS1_Hi_Primary)
                End With

                With LowBatt
                    LoadAlarmCtl(LowBatt, EDM.GetLowLimit(20) / 10, Not OnDisplay(MFD_MAP_IDX.TIT_MAP_IDX), EDM.Cfg.BUS1_Lo_Primary)
                End With

                ' A transducer type above 2 gives whole-number fuel-pressure limits with a ceiling
                ' of 200. Types 2 and below use tenths: a stored 35 shows as 3.5, and HiFP's
                ' ceiling is 50 under AutoLoad, else 40.
                If EDM.Cfg.FPTransducer > 2 Then
                    HiFP.Maximum = 200
                    LowFP.DecimalPlaces = 0
                    LowFP.Increment = 1
                    LoadAlarmCtl(LowFP, EDM.GetLowLimit(4), Not OnDisplay(MFD_MAP_IDX.CLD_MAP_IDX), EDM.Cfg.FP_LO_Primary)
                    LoadAlarmCtl(HiFP, EDM.GetHighLimit(4), Not OnDisplay(MFD_MAP_IDX.CLD_MAP_IDX), EDM.Cfg.FP_HI_Primary)

                Else
                    If AutoLoad Then

                        HiFP.Maximum = 50
                    Else
                        HiFP.Maximum = 40
                    End If

                    LowFP.DecimalPlaces = 1
                    LowFP.Increment = 0.1D

                    LoadAlarmCtl(LowFP, EDM.GetLowLimit(4) / 10, Not OnDisplay(MFD_MAP_IDX.CLD_MAP_IDX), EDM.Cfg.FP_LO_Primary)
                    LoadAlarmCtl(HiFP, EDM.GetHighLimit(4) / 10, Not OnDisplay(MFD_MAP_IDX.CLD_MAP_IDX), EDM.Cfg.FP_HI_Primary)
                End If
                With HiOilP
                    LoadAlarmCtl(HiOilP, EDM.GetHighLimit(13), Not OnDisplay(MFD_MAP_IDX.RTL_MAP_IDX), EDM.Cfg.OILP_Hi_Primary)
                End With

                With LowOilP
                    LoadAlarmCtl(LowOilP, EDM.GetLowLimit(13), Not OnDisplay(MFD_MAP_IDX.RTL_MAP_IDX), EDM.Cfg.OILP_Lo_Primary)
                End With

                With HiOilT
                    LoadAlarmCtl(HiOilT, EDM.GetHighLimit(12), Not OnDisplay(MFD_MAP_IDX.LTL_MAP_IDX), EDM.Cfg.OILT_Hi_Primary)
                End With

                With LowOilT
                    LoadAlarmCtl(LowOilT, EDM.GetLowLimit(12), Not OnDisplay(MFD_MAP_IDX.LTL_MAP_IDX), EDM.Cfg.OILT_Lo_Primary)
                End With
                With LowRem
                    LoadAlarmCtl(LowRem, EDM.GetLowLimit(15) / UnitsFactor, Not OnDisplay(MFD_MAP_IDX.OAT_MAP_IDX), EDM.Cfg.REM_Primary)
                End With

                ' IIf evaluates both branches before choosing, so Cfg.low_end is always read. The
                ' choice depends only on whether low_end is above zero.
                LoadAlarmCtl(LowEnd, IIf(low_end > 0, low_end, EDM.Cfg.low_end), Not OnDisplay(MFD_MAP_IDX.CDT_MAP_IDX), EDM.Cfg.MIN_Primary)

                With LowFF
                    LoadAlarmCtl(LowFF, EDM.GetLowLimit(3) / UnitsFactor, Not OnDisplay(MFD_MAP_IDX.CHT_MAP_IDX), EDM.Cfg.FFLW_Primary)
                End With
                With HiITT
                    LoadAlarmCtl(HiITT, EDM.GetHighLimit(5), Not OnDisplay(MFD_MAP_IDX.DIF_MAP_IDX), EDM.Cfg.ITT_Primary)

                End With
                ' HideAlarmCtl takes the enable flag, the row label, the high control, the low
                ' control (Nothing when the row has only a high limit) and the units label.
                HideAlarmCtl(EDM.Cfg.ITT_Enable, lblITT, HiITT, Nothing, ITTUnits)

                With HiTorque
                    LoadAlarmCtl(HiTorque, EDM.GetHighLimit(18) / 10, Not OnDisplay(MFD_MAP_IDX.REM_MAP_IDX), EDM.Cfg.TORQ_Primary)
                End With
                HideAlarmCtl(EDM.Cfg.Torque_Enable, lblTorque, HiTorque, Nothing, TorqueUnits)


                With HiNg
                    LoadAlarmCtl(HiNg, EDM.GetHighLimit(9) / 10, Not OnDisplay(MFD_MAP_IDX.HCHT_MAP_IDX), EDM.Cfg.Ng_Primary)
                End With
                With LowNg
                    LoadAlarmCtl(LowNg, EDM.GetLowLimit(9) / 10, Not OnDisplay(MFD_MAP_IDX.HCHT_MAP_IDX), EDM.Cfg.Ng_Primary)
                End With
                HideAlarmCtl(EDM.Cfg.Ng_Enable, lblNg, HiNg, LowNg, NgUnits)

                With HiNp
                    LoadAlarmCtl(HiNp, EDM.GetHighLimit(10), Not OnDisplay(MFD_MAP_IDX.HP_MAP_IDX), EDM.Cfg.Np_Primary)
                End With
                HideAlarmCtl(EDM.Cfg.Np_Enable, lblNp, HiNp, Nothing, NpUnits)

                TurbineAlarms.BringToFront()
                TurbineAlarms.Visible = True
            Else
                hasmap = EDM.Cfg.MAP_Enable

                With HiAmps
                    LoadAlarmCtl(HiAmps, EDM.GetHighLimit(0), Not OnDisplay(MFD_MAP_IDX.AMPS_MAP_IDX), EDM.Cfg.AMP1_Primary)

                End With

                With HiBatt
                    LoadAlarmCtl(HiBatt, EDM.GetHighLimit(1) / 10, Not OnDisplay(MFD_MAP_IDX.BAT_MAP_IDX), EDM.Cfg.BUS1_Hi_Primary)
                End With

                With LowBatt
                    LoadAlarmCtl(LowBatt, EDM.GetLowLimit(1) / 10, Not OnDisplay(MFD_MAP_IDX.BAT_MAP_IDX), EDM.Cfg.BUS1_Lo_Primary)
                End With

                With HiCHT
                    ' Unlike the other controls, the CHT and TIT limits pass False instead of an
                    ' OnDisplay result.
                    LoadAlarmCtl(HiCHT, EDM.GetHighLimit(3), (False), EDM.Cfg.CHT_Primary)

                End With
                With HiTIT
                    LoadAlarmCtl(HiTIT, EDM.GetHighLimit(20), False, EDM.Cfg.TIT1_Primary)
                End With
                ' The same limit row is labelled TIT when either TIT probe is enabled, and EGT
                ' otherwise.
                If EDM.Cfg.TIT1_Enable Or EDM.Cfg.TIT2_Enable Then
                    lblTIT.Text = "TIT"
                Else
                    lblTIT.Text = "EGT"
                End If

                LoadAlarmCtl(HiDif, EDM.Cfg.egt_dif, Not OnDisplay(MFD_MAP_IDX.DIF_MAP_IDX), EDM.Cfg.DIF_Primary)

                LoadAlarmCtl(HiCLD, EDM.Cfg.hi_cld, Not OnDisplay(MFD_MAP_IDX.CLD_MAP_IDX), EDM.Cfg.CLD_Primary)


                If EDM.Gauges(14).HighAlarmReqd Then

                    LoadAlarmCtl(HiMAP, EDM.GetHighLimit(14) / 10, Not OnDisplay(MFD_MAP_IDX.MAP_MAP_IDX), EDM.Cfg.MAP_Primary)
                    HiMAP.Visible = True
                Else
                    HiMAP.Visible = False
                End If
                If LowLimitRequired(24) Then
                    LoadAlarmCtl(LowMAP, EDM.GetLowLimit(14) / 10, Not OnDisplay(MFD_MAP_IDX.MAP_MAP_IDX), EDM.Cfg.MAP_Primary)
                    LowMAP.Visible = True

                Else
                    LowMAP.Visible = False
                End If

                If (Not HiMAP.Visible) And (Not LowMAP.Visible) Then
                    hasmap = False
                End If

                HideAlarmCtl(hasmap, lblMAP, HiMAP, LoMAP, MAPUnits)

                If EDM.Cfg.FPTransducer > 0 Then

                    ' Whole-number fuel-pressure limits need both a transducer type above 2 and
                    ' firmware above the FullVersion threshold. The divisor is 1, or 10 when bit 0
                    ' of gauge 8's dp_loc is set; with that bit set, a stored 150 loads as 15.
                    If (EDM.Cfg.FPTransducer > 2) And (EDM.FullVersion > 107827) Then
                        temp = 1
                        If (EDM.Gauges(8).DispCfg.dp_loc And 1) > 0 Then
                            temp = 10
                        End If

                        HiFP.DecimalPlaces = 0
                        HiFP.Increment = 1
                        HiFP.Maximum = 200


                        LowFP.DecimalPlaces = 0
                        LowFP.Increment = 1
                        HiFP.Maximum = 200

                        LoadAlarmCtl(LowFP, EDM.GetLowLimit(8) / temp, Not OnDisplay(MFD_MAP_IDX.FUELP_MAP_IDX), EDM.Cfg.FP_LO_Primary)
                        LoadAlarmCtl(HiFP, EDM.GetHighLimit(8) / temp, Not OnDisplay(MFD_MAP_IDX.FUELP_MAP_IDX), EDM.Cfg.FP_HI_Primary)
                    Else
                        ' Older firmware with a type-3-or-higher transducer keeps tenths scaling
                        ' but allows up to 200. Lower types cap HiFP at 50.
                        If EDM.Cfg.FPTransducer > 2 Then
                            HiFP.Maximum = 200

                        Else
                            HiFP.Maximum = 50

                        End If


                        LowFP.DecimalPlaces = 1
                        LowFP.Increment = 0.1D

                        HiFP.DecimalPlaces = 1
                        HiFP.Increment = 0.1D

                        LoadAlarmCtl(LowFP, EDM.GetLowLimit(8) / 10, Not OnDisplay(MFD_MAP_IDX.FUELP_MAP_IDX), EDM.Cfg.FP_LO_Primary)
                        LoadAlarmCtl(HiFP, EDM.GetHighLimit(8) / 10, Not OnDisplay(MFD_MAP_IDX.FUELP_MAP_IDX), EDM.Cfg.FP_HI_Primary)

                    End If
                Else
                    HiFP.Visible = False
                    LowFP.Visible = False
                End If


                With HiRPM
                    LoadAlarmCtl(HiRPM, EDM.GetHighLimit(19), Not OnDisplay(MFD_MAP_IDX.RPM_MAP_IDX), EDM.Cfg.RPM_Primary)
                End With
                HideAlarmCtl(EDM.Cfg.RPM_Enable, lblRPM, HiRPM, Nothing, RPMUnits)

                With HiOilP
                    LoadAlarmCtl(HiOilP, EDM.GetHighLimit(17), Not OnDisplay(MFD_MAP_IDX.OILP_MAP_IDX), EDM.Cfg.OILP_Hi_Primary)

                End With
                With LowOilP
                    LoadAlarmCtl(LowOilP, EDM.GetLowLimit(17), Not OnDisplay(MFD_MAP_IDX.OILP_MAP_IDX), EDM.Cfg.OILP_Lo_Primary)
                End With

                With HiOilT
                    LoadAlarmCtl(HiOilT, EDM.GetHighLimit(16), Not OnDisplay(MFD_MAP_IDX.OIL_MAP_IDX), EDM.Cfg.OILT_Hi_Primary)
                End With
                With LowOilT
                    LoadAlarmCtl(LowOilT, EDM.GetLowLimit(16), Not OnDisplay(MFD_MAP_IDX.OIL_MAP_IDX), EDM.Cfg.OILT_Lo_Primary)
                End With


                With LowRem
                    LoadAlarmCtl(LowRem, EDM.GetLowLimit(18) / UnitsFactor, Not OnDisplay(MFD_MAP_IDX.REM_MAP_IDX), EDM.Cfg.REM_Primary)
                End With
                With LowEnd
                    LoadAlarmCtl(LowEnd, EDM.GetLowLimit(22), Not OnDisplay(MFD_MAP_IDX.END_MAP_IDX), EDM.Cfg.MIN_Primary)
                End With
                With LowFF
                    LoadAlarmCtl(LowFF, EDM.GetLowLimit(7) / UnitsFactor, Not OnDisplay(MFD_MAP_IDX.FF_MAP_IDX), EDM.Cfg.FFLW_Primary)
                End With

                HasCDT = False
                If EDM.Version > 106 AndAlso EDM.Cfg.CDT_Enable Then
                    With HiCDT
                        LoadAlarmCtl(HiCDT, EDM.GetHighLimit(2), Not OnDisplay(MFD_MAP_IDX.CDT_MAP_IDX), EDM.Cfg.CDT_Primary)
                    End With
                    HasCDT = True
                End If

                HideAlarmCtl(HasCDT, lblCDT, HiCDT, Nothing, CDTUnits)
                ' The piston layout pushes the turbine panel behind the other controls and hides
                ' it, so only the piston controls loaded above remain visible.
                TurbineAlarms.SendToBack()
                TurbineAlarms.Visible = False
            End If

            ' Rows shared by both layouts are shown or hidden after the branch, so each enable
            ' flag here applies whichever mode was loaded.
            HideAlarmCtl(EDM.Cfg.Amp1_Enable, lblAmps, HiAmps, Nothing, AmpsUnits)
            HideAlarmCtl(EDM.Cfg.Bat1_Enable Or EDM.Cfg.Bat2_Enable, lblVolts, HiBatt, LowBatt, VoltsUnits)
            HideAlarmCtl(EDM.Cfg.CHT_Enabled(1), lblCHT, HiCHT, LowCHT, CHTUnits)
            HideAlarmCtl(EDM.Cfg.FuelP_Enable, lblFP, HiFP, LowFP, FPUnits)
            HideAlarmCtl(EDM.Cfg.OilP_Enable, lblOilP, HiOilP, LowOilP, OilPUnits)
            HideAlarmCtl(EDM.Cfg.OilT_Enable, lblOilT, HiOilT, LowOilT, OilTUnits)
            HideAlarmCtl(EDM.Cfg.FuelF_Enable, lblFF, HiFF, LowFF, FFUnits)


            ' Matches UnitsFactor: when units_idx is above 0 the values were not divided, so
            ' whole-number steps are used. Otherwise the limits were divided by 10 and the
            ' controls step in tenths.
            If EDM.Cfg.units_idx > 0 Then


                LowRem.DecimalPlaces = 0
                LowFF.DecimalPlaces = 0
                LowRem.Increment = 1
                LowFF.Increment = 1

            Else
                LowRem.DecimalPlaces = 1
                LowFF.DecimalPlaces = 1
                LowRem.Increment = 0.1D
                LowFF.Increment = 0.1D

            End If

            ' A single setting picks Fahrenheit or Celsius for every temperature units label,
            ' including CLD, which is shown per minute.
            If EDM.Cfg.EGT_Is_F Then
                CHTUnits.Text = "°F"
                CLDUnits.Text = "°F / Min"
                DIFUnits.Text = "°F"
                OilTUnits.Text = "°F"
                TITUnits.Text = "°F"
                CDTUnits.Text = "°F"
                ITTUnits.Text = "°F"
            Else
                CHTUnits.Text = "°C"
                CLDUnits.Text = "°C / Min"
                DIFUnits.Text = "°C"
                OilTUnits.Text = "°C"
                TITUnits.Text = "°C"
                CDTUnits.Text = "°C"
                ITTUnits.Text = "°C"
            End If
            RemUnits.Text = EDM.FuelUnits

            ' Index 3, 2 and 1 map to the labels below; any other value, including 0, shows GPH.
            Select Case EDM.FuelUnitsIndex

                Case 3
                    FFUnits.Text = "KPH"
                Case 2
                    FFUnits.Text = "LPH"
                Case 1
                    FFUnits.Text = "PPH"
                Case Else
                    FFUnits.Text = "GPH"
            End Select

            ' Cfg.Turbine_EDM is checked separately from TurbineMode(). This only changes the
            ' panel's z-order; its Visible setting from the branch above is left as it was.
            If EDM.Cfg.Turbine_EDM Then TurbineAlarms.BringToFront()

            Status = "Alarm values loaded"
            ' Setting NeedSave after a successful load marks the page as having values to save.
            NeedSave = True
        Catch ex As Exception
            DbgOut("LoadAlarm: " & ex.ToString())

            Status = "Error loading alarms page"
            ' The error status is set, then the calling thread is blocked for one second before
            ' LoadingForm is cleared.
            System.Threading.Thread.Sleep(1000)
        End Try

        LoadingForm = False
    End Sub

End Class
