' Keeps a set of alarm-limit up/down controls in step with the limit fields of EDM.Cfg. Each
' handler returns at once while LoadingForm is set, so values put into controls by code are never
' written back. When the control is locked, the handler raises LoadingForm, reloads the control
' through LoadAlarmCtl from the limit EDM reports for a map index (chosen by TurbineMode in some
' handlers), then clears the flag. Otherwise it writes the control's value into an EDM.Cfg field,
' scaled by the same factor the reload divides by. Every handler ends in an empty Catch, so any
' exception leaves the configuration as it was at the point of failure.
Imports WizardPanel
Imports GMS.Instruments

Partial Public Class WizAlarms
    Inherits WizardPanel.WizardPanel
    ''' <summary>
    ''' Reads and writes the parent Wizard's status bar text; the panel must be parented by a
    ''' Wizard, since a Parent of another type makes CType throw and a Nothing parent fails on
    ''' StatusBar1.
    ''' </summary>
    Private Property Status() As String
        Get
            With CType(Me.Parent, Wizard)
                Status = .StatusBar1.Text
            End With
        End Get
        Set(ByVal Value As String)
            With CType(Me.Parent, Wizard)
                .StatusBar1.Text = Value
            End With
        End Set
    End Property
    ''' <summary>
    ''' Returns the control's Locked flag; every handler below uses it to choose between undoing the
    ''' user's change and storing it.
    ''' </summary>
    Private Function CtlLocked(ByVal ctl As WizardPanel.TELVERIA_UpDownCtl) As Boolean
        CtlLocked = ctl.Locked
    End Function
#Region " Event Handlers "

#Region " Engine Analyzer "

#Region " Alt / Bat Amp Limit "

    ''' <summary>
    ''' Amp limit is stored unscaled, and both TurbineMode branches reload from the AMPS_MAP_IDX
    ''' high limit.
    ''' </summary>
    Private Sub HiAmps_ValueChanged() Handles HiAmps.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            ' A locked control must not take the user's value, so it is reset to the limit EDM
            ' holds instead of being stored.
            If CtlLocked(HiAmps) Then
                ' Raised before LoadAlarmCtl so that any Changed event fired while the control is
                ' refilled exits at the top rather than re-entering this branch or writing to
                ' EDM.Cfg.
                LoadingForm = True
                If TurbineMode() = True Then
                    LoadAlarmCtl(HiAmps, EDM.GetHighLimit(MFD_MAP_IDX.AMPS_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.AMPS_MAP_IDX), EDM.Cfg.AMP1_Primary)
                Else
                    LoadAlarmCtl(HiAmps, EDM.GetHighLimit(MFD_MAP_IDX.AMPS_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.AMPS_MAP_IDX), EDM.Cfg.AMP1_Primary)
                End If
                ' Reached only when LoadAlarmCtl returns normally; if it throws, the empty Catch
                ' leaves LoadingForm True and every handler exits early until something else
                ' clears it.
                LoadingForm = False
            Else
                ' Convert.ToInt32 rounds any fractional value to the nearest integer, with halves
                ' going to the even neighbour.
                EDM.Cfg.amp_lim = Convert.ToInt32(HiAmps.Value)
            End If
        Catch Ex As Exception
        End Try

    End Sub

#End Region

#Region " Bus Volts High Limit "

    ''' <summary>
    ''' Bus volts are kept in tenths: the reload divides the stored limit by 10 and a store
    ''' multiplies by 10, so 285 is shown as 28.5 and 28.5 is stored back as 285. In turbine mode
    ''' the limit is read from TIT_MAP_IDX instead of BAT_MAP_IDX.
    ''' </summary>
    Private Sub HiBatt_ValueChanged() Handles HiBatt.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiBatt) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    LoadAlarmCtl(HiBatt, CDec(EDM.GetHighLimit(MFD_MAP_IDX.TIT_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.TIT_MAP_IDX), EDM.Cfg.BUS1_Hi_Primary)
                Else
                    LoadAlarmCtl(HiBatt, CDec(EDM.GetHighLimit(MFD_MAP_IDX.BAT_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.BAT_MAP_IDX), EDM.Cfg.BUS1_Hi_Primary)
                End If
                LoadingForm = False
            Else
                ' Example: 14.25 becomes 142.5, which Convert.ToInt32 rounds to the even 142.
                EDM.Cfg.bat_hi = Convert.ToInt32(HiBatt.Value * 10)
            End If
        Catch Ex As Exception
        End Try
    End Sub

#End Region

#Region " Bus Volts Low Limit "

    ''' <summary>
    ''' Same tenths scaling as the high limit, using low limits: a stored 240 shows as 24.0 and is
    ''' stored back as 240.
    ''' </summary>
    Private Sub LowBatt_ValueChanged() Handles LowBatt.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(LowBatt) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    LoadAlarmCtl(LowBatt, CDec(EDM.GetLowLimit(MFD_MAP_IDX.TIT_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.TIT_MAP_IDX), EDM.Cfg.BUS1_Lo_Primary)
                Else
                    LoadAlarmCtl(LowBatt, CDec(EDM.GetLowLimit(MFD_MAP_IDX.BAT_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.BAT_MAP_IDX), EDM.Cfg.BUS1_Lo_Primary)
                End If
                LoadingForm = False
            Else
                EDM.Cfg.bat_lo = Convert.ToInt32(LowBatt.Value * 10)
            End If
        Catch Ex As Exception
        End Try
    End Sub

#End Region

#Region " High CHT Alarm Limit "

    ''' <summary>
    ''' Unscaled, with no turbine branch, and the third argument to LoadAlarmCtl is always False
    ''' rather than derived from OnDisplay.
    ''' </summary>
    Private Sub HiCHT_ValueChanged() Handles HiCHT.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiCHT) Then
                LoadingForm = True
                LoadAlarmCtl(HiCHT, CDec(EDM.GetHighLimit(MFD_MAP_IDX.CHT_MAP_IDX)), False, EDM.Cfg.CHT_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.hi_cht = Convert.ToInt32(HiCHT.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Cooling High Alarm Limit "

    ''' <summary>
    ''' Unscaled; the display flag passed to LoadAlarmCtl is the negation of OnDisplay for
    ''' CLD_MAP_IDX.
    ''' </summary>
    Private Sub HiCLD_ValueChanged() Handles HiCLD.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiCLD) Then
                LoadingForm = True
                LoadAlarmCtl(HiCLD, CDec(EDM.GetHighLimit(MFD_MAP_IDX.CLD_MAP_IDX)), Not OnDisplay(MFD_MAP_IDX.CLD_MAP_IDX), EDM.Cfg.CLD_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.hi_cld = Convert.ToInt32(HiCLD.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Hi Diff "

    ''' <summary>
    ''' The reload uses EDM.Cfg.egt_dif, the same field this handler writes, instead of a
    ''' GetHighLimit value, so locking restores the last stored difference.
    ''' </summary>
    Private Sub HiDif_ValueChanged() Handles HiDif.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiDif) Then
                LoadingForm = True
                LoadAlarmCtl(HiDif, EDM.Cfg.egt_dif, Not OnDisplay(MFD_MAP_IDX.DIF_MAP_IDX), EDM.Cfg.DIF_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.egt_dif = Convert.ToInt32(HiDif.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

#Region " End "

#Region " Low End "

    ''' <summary>
    ''' In turbine mode the low limit comes from CDT_MAP_IDX with a fallback to EDM.Cfg.low_end;
    ''' either way the control is then overwritten with EDM.Cfg.low_end.
    ''' </summary>
    Private Sub LowEnd_ValueChanged() Handles LowEnd.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(LowEnd) Then
                LoadingForm = True
                ' If the limit returned does not fit in a Short, the conversion throws and the
                ' empty Catch ends the handler with LoadingForm still raised.
                Dim as_end As Short
                If TurbineMode() = True Then
                    as_end = EDM.GetLowLimit(MFD_MAP_IDX.CDT_MAP_IDX)
                    ' A non-positive CDT limit falls back to the stored value: with as_end = 0 and
                    ' low_end = 5 the control is loaded with 5. IIf evaluates both arguments
                    ' before choosing.
                    LoadAlarmCtl(LowEnd, IIf(as_end > 0, as_end, EDM.Cfg.low_end), Not OnDisplay(MFD_MAP_IDX.CDT_MAP_IDX), EDM.Cfg.MIN_Primary)
                Else
                    LoadAlarmCtl(LowEnd, EDM.GetLowLimit(MFD_MAP_IDX.END_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.END_MAP_IDX), EDM.Cfg.MIN_Primary)
                End If
                ' Set while LoadingForm is still True, so the resulting Changed event exits at
                ' once and low_end is not rewritten; the control ends showing the stored config
                ' value rather than the loaded limit.
                LowEnd.Value = EDM.Cfg.low_end
                LoadingForm = False
            Else
                EDM.Cfg.low_end = Convert.ToInt32(LowEnd.Value)
            End If
        Catch Ex As Exception
        End Try

    End Sub

#End Region

#Region " Low Rem "

    Private Sub LowRem_ValueChanged() Handles LowRem.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            ' Factor is 1 when units_idx is above 0 and 10 otherwise; with 10 a stored 25 shows as
            ' 2.5 and 2.5 is stored back as 25.
            Dim factor As Integer = IIf(EDM.Cfg.units_idx > 0, 1, 10)
            If CtlLocked(LowRem) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    ' In turbine mode the low limit is read from OAT_MAP_IDX instead of
                    ' REM_MAP_IDX, with the same division by factor.
                    LoadAlarmCtl(LowRem, EDM.GetLowLimit(MFD_MAP_IDX.OAT_MAP_IDX) / factor, Not OnDisplay(MFD_MAP_IDX.OAT_MAP_IDX), EDM.Cfg.REM_Primary)
                Else
                    LoadAlarmCtl(LowRem, EDM.GetLowLimit(MFD_MAP_IDX.REM_MAP_IDX) / factor, Not OnDisplay(MFD_MAP_IDX.REM_MAP_IDX), EDM.Cfg.REM_Primary)
                End If
                LoadingForm = False
            Else
                EDM.Cfg.low_rem = Convert.ToInt32(LowRem.Value * factor)
            End If
        Catch Ex As Exception
        End Try

    End Sub

#End Region

#Region " High FP Limit "

    Private Sub HiFP_ValueChanged() Handles HiFP.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            ' Factor is 1 only when FPTransducer is above 2 and FullVersion is at least 107828;
            ' every other case uses tenths.
            Dim factor As Integer = IIf(EDM.Cfg.FPTransducer > 2, 1, 10)
            If EDM.FullVersion < 107828 Then factor = 10
            If CtlLocked(HiFP) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    ' In turbine mode the control shows the CLD_MAP_IDX high limit as returned,
                    ' with no division by factor.
                    LoadAlarmCtl(HiFP, EDM.GetHighLimit(MFD_MAP_IDX.CLD_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.CLD_MAP_IDX), EDM.Cfg.FP_HI_Primary)
                Else
                    LoadAlarmCtl(HiFP, EDM.GetHighLimit(MFD_MAP_IDX.FUELP_MAP_IDX) / factor, Not OnDisplay(MFD_MAP_IDX.FUELP_MAP_IDX), EDM.Cfg.FP_HI_Primary)
                End If
                LoadingForm = False
            Else
                ' Example with factor 10: a control value of 35.5 is stored as 355.
                EDM.Cfg.fp_hi = Convert.ToInt32(HiFP.Value * factor)
            End If
        Catch Ex As Exception

        End Try
    End Sub

#End Region

#Region " Low FP Limit "

    Private Sub LowFP_ValueChanged() Handles LowFP.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            ' Same factor rule as the high fuel-pressure handler, so both limits share one scale.
            Dim factor As Integer = IIf(EDM.Cfg.FPTransducer > 2, 1, 10)
            If EDM.FullVersion < 107828 Then factor = 10
            If CtlLocked(LowFP) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    ' In turbine mode the CLD_MAP_IDX low limit is loaded as returned, without
                    ' dividing by factor.
                    LoadAlarmCtl(LowFP, EDM.GetLowLimit(MFD_MAP_IDX.CLD_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.CLD_MAP_IDX), EDM.Cfg.FP_LO_Primary)
                Else
                    LoadAlarmCtl(LowFP, EDM.GetLowLimit(MFD_MAP_IDX.FUELP_MAP_IDX) / factor, Not OnDisplay(MFD_MAP_IDX.FUELP_MAP_IDX), EDM.Cfg.FP_LO_Primary)
                End If
                LoadingForm = False
            Else
                EDM.Cfg.fp_lo = Convert.ToInt32(LowFP.Value * factor)
            End If
        Catch Ex As Exception
        End Try

    End Sub

#End Region

#Region " Low FF Limit "

    Private Sub LowFF_ValueChanged() Handles LowFF.Changed
        Try
            ' The factor is set before the LoadingForm check and is used both when a locked value
            ' is reloaded and when a value is stored.
            Dim factor As Integer = 10
            ' A units_idx above 0 stores whole units; otherwise tenths, so a stored 15 shows as
            ' 1.5.
            If EDM.Cfg.units_idx > 0 Then
                factor = 1
            End If
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(LowFF) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    ' In turbine mode the low limit is read from CHT_MAP_IDX instead of
                    ' FF_MAP_IDX.
                    LoadAlarmCtl(LowFF, EDM.GetLowLimit(MFD_MAP_IDX.CHT_MAP_IDX) / factor, Not OnDisplay(MFD_MAP_IDX.CHT_MAP_IDX), EDM.Cfg.FFLW_Primary)
                Else
                    LoadAlarmCtl(LowFF, EDM.GetLowLimit(MFD_MAP_IDX.FF_MAP_IDX) / factor, Not OnDisplay(MFD_MAP_IDX.FF_MAP_IDX), EDM.Cfg.FFLW_Primary)
                End If
                LoadingForm = False
            Else
                EDM.Cfg.ff_lo = Convert.ToInt32(LowFF.Value * factor)
            End If
        Catch Ex As Exception
        End Try

    End Sub

#End Region

#End Region

#Region " Miscellaneous "

    ''' <summary>
    ''' Unscaled high limit read from CDT_MAP_IDX and stored in cdt_limit.
    ''' </summary>
    Private Sub HiCDT_ValueChanged() Handles HiCDT.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiCDT) Then
                LoadingForm = True
                LoadAlarmCtl(HiCDT, CDec(EDM.GetHighLimit(MFD_MAP_IDX.CDT_MAP_IDX)), Not OnDisplay(MFD_MAP_IDX.CDT_MAP_IDX), EDM.Cfg.CDT_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.cdt_limit = Convert.ToInt32(HiCDT.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Manifold pressure is kept in tenths: a stored 300 shows as 30.0 and is stored back as 300.
    ''' </summary>
    Private Sub HiMAP_ValueChanged() Handles HiMAP.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiMAP) Then
                LoadingForm = True
                LoadAlarmCtl(HiMAP, CDec(EDM.GetHighLimit(MFD_MAP_IDX.MAP_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.MAP_MAP_IDX), EDM.Cfg.MAP_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.map_lim = Convert.ToInt32(HiMAP.Value * 10)
            End If
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same MAP_Primary flag and tenths scaling as HiMAP, reading the low limit of
    ''' MAP_MAP_IDX instead.
    ''' </summary>
    Private Sub LoMAP_ValueChanged() Handles LowMAP.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If

            If CtlLocked(LowMAP) Then
                LoadingForm = True
                LoadAlarmCtl(LowMAP, CDec(EDM.GetLowLimit(MFD_MAP_IDX.MAP_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.MAP_MAP_IDX), EDM.Cfg.MAP_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.map_low_lim = Convert.ToInt32(LowMAP.Value * 10)
            End If

        Catch ex As Exception
        End Try

    End Sub

#Region " Hi Oil Temp "

    ''' <summary>
    ''' In turbine mode the high limit is read from LTL_MAP_IDX instead of OIL_MAP_IDX.
    ''' </summary>
    Private Sub HiOilT_ValueChanged() Handles HiOilT.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiOilT) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    LoadAlarmCtl(HiOilT, EDM.GetHighLimit(MFD_MAP_IDX.LTL_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.LTL_MAP_IDX), EDM.Cfg.OILT_Hi_Primary)
                Else
                    LoadAlarmCtl(HiOilT, EDM.GetHighLimit(MFD_MAP_IDX.OIL_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.OIL_MAP_IDX), EDM.Cfg.OILT_Hi_Primary)
                End If
                ' Overwrites whatever LoadAlarmCtl put in the control with the stored oilt_hi;
                ' LoadingForm is still True, so this does not write back.
                HiOilT.Value = EDM.Cfg.oilt_hi
                LoadingForm = False
            Else
                EDM.Cfg.oilt_hi = Convert.ToInt32(HiOilT.Value)
            End If
        Catch Ex As Exception
        End Try

    End Sub

#End Region

#Region " Low Oil Temp "

    ''' <summary>
    ''' Unlike the high oil temperature handler, the control keeps the limit LoadAlarmCtl loaded,
    ''' with no override from EDM.Cfg.
    ''' </summary>
    Private Sub LowOilT_ValueChanged() Handles LowOilT.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(LowOilT) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    LoadAlarmCtl(LowOilT, EDM.GetLowLimit(MFD_MAP_IDX.LTL_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.LTL_MAP_IDX), EDM.Cfg.OILT_Lo_Primary)
                Else
                    LoadAlarmCtl(LowOilT, EDM.GetLowLimit(MFD_MAP_IDX.OIL_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.OIL_MAP_IDX), EDM.Cfg.OILT_Lo_Primary)
                End If
                LoadingForm = False
            Else
                EDM.Cfg.oilt_lo = Convert.ToInt32(LowOilT.Value)
            End If
        Catch Ex As Exception
        End Try
    End Sub

#End Region

#Region " Hi Oil Pres "

    ''' <summary>
    ''' In turbine mode the high limit is read from RTL_MAP_IDX instead of OILP_MAP_IDX; stored
    ''' unscaled.
    ''' </summary>
    Private Sub HiOilP_ValueChanged() Handles HiOilP.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiOilP) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    LoadAlarmCtl(HiOilP, EDM.GetHighLimit(MFD_MAP_IDX.RTL_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.RTL_MAP_IDX), EDM.Cfg.OILP_Hi_Primary)
                Else
                    LoadAlarmCtl(HiOilP, EDM.GetHighLimit(MFD_MAP_IDX.OILP_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.OILP_MAP_IDX), EDM.Cfg.OILP_Hi_Primary)
                End If
                LoadingForm = False
            Else
                EDM.Cfg.oilp_hi = Convert.ToInt32(HiOilP.Value)
            End If
        Catch Ex As Exception
        End Try
    End Sub

#End Region

#Region " Low Oil Pres "

    ''' <summary>
    ''' Mirrors the high oil pressure handler with low limits, reading RTL_MAP_IDX in turbine mode.
    ''' </summary>
    Private Sub LowOilP_ValueChanged() Handles LowOilP.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(LowOilP) Then
                LoadingForm = True
                If TurbineMode() = True Then
                    LoadAlarmCtl(LowOilP, EDM.GetLowLimit(MFD_MAP_IDX.RTL_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.RTL_MAP_IDX), EDM.Cfg.OILP_Lo_Primary)
                Else
                    LoadAlarmCtl(LowOilP, EDM.GetLowLimit(MFD_MAP_IDX.OILP_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.OILP_MAP_IDX), EDM.Cfg.OILP_Lo_Primary)
                End If
                LoadingForm = False
            Else
                EDM.Cfg.oilp_lo = Convert.ToInt32(LowOilP.Value)
            End If
        Catch Ex As Exception
        End Try
    End Sub

#End Region

#Region " Hi RPM Limit "

    ''' <summary>
    ''' Unscaled high limit from RPM_MAP_IDX, stored in rpm_hi.
    ''' </summary>
    Private Sub HiRPM_ValueChanged() Handles HiRPM.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiRPM) Then
                LoadingForm = True
                LoadAlarmCtl(HiRPM, CDec(EDM.GetHighLimit(MFD_MAP_IDX.RPM_MAP_IDX)), Not OnDisplay(MFD_MAP_IDX.RPM_MAP_IDX), EDM.Cfg.RPM_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.rpm_hi = Convert.ToInt32(HiRPM.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Hi TIT Limit "

    ''' <summary>
    ''' No turbine branch, and the third argument to LoadAlarmCtl is always False, as in the CHT
    ''' handler.
    ''' </summary>
    Private Sub HiTIT_ValueChanged() Handles HiTIT.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiTIT) Then
                LoadingForm = True
                LoadAlarmCtl(HiTIT, CDec(EDM.GetHighLimit(MFD_MAP_IDX.TIT_MAP_IDX)), False, EDM.Cfg.TIT1_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.hi_tit = Convert.ToInt32(HiTIT.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Unscaled high limit read from DIF_MAP_IDX and stored in ITT_lim.
    ''' </summary>
    Private Sub HiITT_ValueChanged() Handles HiITT.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiITT) Then
                LoadingForm = True
                LoadAlarmCtl(HiITT, EDM.GetHighLimit(MFD_MAP_IDX.DIF_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.DIF_MAP_IDX), EDM.Cfg.ITT_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.ITT_lim = Convert.ToInt32(HiITT.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region " Hi Torque Limit "

    ''' <summary>
    ''' Torque is kept in tenths, read from the REM_MAP_IDX high limit: a stored 1250 shows as
    ''' 125.0.
    ''' </summary>
    Private Sub HiTorque_ValueChanged() Handles HiTorque.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiTorque) Then
                LoadingForm = True
                LoadAlarmCtl(HiTorque, CDec(EDM.GetHighLimit(MFD_MAP_IDX.REM_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.REM_MAP_IDX), EDM.Cfg.TORQ_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.Torque_lim = Convert.ToInt32(HiTorque.Value * 10)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Hi Ng Limit "

    ''' <summary>
    ''' Kept in tenths from the HCHT_MAP_IDX high limit; shares the Ng_Primary flag with the low Ng
    ''' handler.
    ''' </summary>
    Private Sub HiNg_ValueChanged() Handles HiNg.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiNg) Then
                LoadingForm = True
                LoadAlarmCtl(HiNg, CDec(EDM.GetHighLimit(MFD_MAP_IDX.HCHT_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.HCHT_MAP_IDX), EDM.Cfg.Ng_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.Ng_hi_lim = Convert.ToInt32(HiNg.Value * 10)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Tenths scaling from the HCHT_MAP_IDX low limit, stored in Ng_lo_lim: 85.5 is stored as 855.
    ''' </summary>
    Private Sub LoNg_ValueChanged() Handles LowNg.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(LowNg) Then
                LoadingForm = True
                LoadAlarmCtl(LowNg, CDec(EDM.GetLowLimit(MFD_MAP_IDX.HCHT_MAP_IDX) / 10), Not OnDisplay(MFD_MAP_IDX.HCHT_MAP_IDX), EDM.Cfg.Ng_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.Ng_lo_lim = Convert.ToInt32(LowNg.Value * 10)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Hi Np Limit "

    ''' <summary>
    ''' Unscaled high limit read from HP_MAP_IDX and stored in Np_lim.
    ''' </summary>
    Private Sub HiNp_ValueChanged() Handles HiNp.Changed
        Try
            If LoadingForm = True Then
                Exit Sub
            End If
            If CtlLocked(HiNp) Then
                LoadingForm = True
                LoadAlarmCtl(HiNp, EDM.GetHighLimit(MFD_MAP_IDX.HP_MAP_IDX), Not OnDisplay(MFD_MAP_IDX.HP_MAP_IDX), EDM.Cfg.Np_Primary)
                LoadingForm = False
            Else
                EDM.Cfg.Np_lim = Convert.ToInt32(HiNp.Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

#End Region


End Class
