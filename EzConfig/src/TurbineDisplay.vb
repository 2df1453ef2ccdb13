''' <summary>
''' Default gauge table for a turbine engine, the turbine counterpart of PistonDisplay. Gauges and
''' Limits are indexed by TURB_DATA, and each gauge carries its TURB_DATA value as both data and
''' limit index, the numbering that TURB_LBL, turbine_steps, HighLimitRequired, LowLimitRequired and
''' the turbine branches of SetHighLimit and SetLowLimit use.
''' </summary>
<Serializable()> Public Class TurbineDisplay
    ''' <summary>
    ''' 28 slots each (0 to 27). MappedGauges gives every one of the 28 display positions a gauge
    ''' below 27, because GetGauge returns Nothing for map values of 27 and above.
    ''' </summary>
    Public Gauges(27) As Gauge
    Public Limits(27) As LimitData
    Public MappedGauges(27) As Byte

    ''' <summary>
    ''' As in PistonDisplay, all Limits are built before any Gauge, and every Try falls back to the
    ''' Fahrenheit choice when the EDM configuration cannot be read. Fuel values are in gallons
    ''' held in tenths (index-0 fuel units), which LoadGaugeDefault converts for other units. Every
    ''' gauge that has a low alarm (LowLimitRequired, the low cases of SetLowLimit and the tank
    ''' alarms) has at least three values, so point 1 is its alarm; gauges with a high alarm end
    ''' in a red band.
    ''' </summary>
    Private Sub init(ByVal vers As Integer)
        Dim idx As Integer
        Dim temp_is_f As Boolean = True

        Try
            temp_is_f = EDM.Cfg.EGT_Is_F
        Catch ex As Exception
        End Try

        Limits(TURB_DATA.AMPS1_IDX) = New LimitData(3, 0, 250, 300, 0, 0, 0)          ' GEN AMPS
        Limits(TURB_DATA.AMPS2_IDX) = New LimitData(3, -60, 0, 60, 0, 0, 0)           ' BAT AMPS
        Limits(TURB_DATA.FUEL_END_IDX) = New LimitData(3, 0, 45, 400, 0, 0, 0)        ' ENDURNCE
        Limits(TURB_DATA.FUEL_FLOW_IDX) = New LimitData(3, 0, 100, 1000, 0, 0, 0)     ' FUEL-FLW
        Limits(TURB_DATA.FUEL_PRES_IDX) = New LimitData(4, 0, 50, 400, 500, 0, 0)     ' ENG F-P
        If temp_is_f Then
            Limits(TURB_DATA.ITT_IDX) = New LimitData(4, 0, 1400, 1480, 1600, 0, 0)   ' ITT
            Limits(TURB_DATA.OILT_IDX) = New LimitData(4, 0, 50, 210, 230, 0, 0)      ' OIL-T
        Else
            Limits(TURB_DATA.ITT_IDX) = New LimitData(4, 0, 760, 805, 870, 0, 0)      ' ITT
            Limits(TURB_DATA.OILT_IDX) = New LimitData(4, -20, 10, 99, 110, 0, 0)     ' OIL-T
        End If
        Limits(TURB_DATA.LVL_LFT_IDX) = New LimitData(3, 0, 50, 1500, 0, 0, 0)        ' L-TANK
        Limits(TURB_DATA.LVL_RHT_IDX) = New LimitData(3, 0, 50, 1500, 0, 0, 0)        ' R-TANK
        Limits(TURB_DATA.MPG_IDX) = New LimitData(2, 0, 1000, 0, 0, 0, 0)             ' MPG
        Limits(TURB_DATA.Ng_IDX) = New LimitData(4, 0, 520, 1040, 1100, 0, 0)         ' Ng
        Limits(TURB_DATA.Np_IDX) = New LimitData(3, 0, 2200, 2400, 0, 0, 0)           ' Np PROP
        Limits(TURB_DATA.OAT_IDX) = New LimitData(4, -50, 27, 32, 100, 0, 0)          ' OAT
        Limits(TURB_DATA.OILP_IDX) = New LimitData(4, 0, 40, 105, 150, 0, 0)          ' OIL-P
        Limits(TURB_DATA.PCT_POWER_IDX) = New LimitData(3, 0, 1000, 1200, 0, 0, 0)    ' POWER
        Limits(TURB_DATA.FUEL_REM_IDX) = New LimitData(3, 0, 200, 3000, 0, 0, 0)      ' FUEL REM
        Limits(TURB_DATA.FUEL_REQ_IDX) = New LimitData(2, 0, 3000, 0, 0, 0, 0)        ' FUEL REQ
        Limits(TURB_DATA.FUEL_RES_IDX) = New LimitData(3, 0, 200, 3000, 0, 0, 0)      ' FUEL RES
        Limits(TURB_DATA.TORQUE_IDX) = New LimitData(3, 0, 1000, 1200, 0, 0, 0)       ' TORQUE
        Limits(TURB_DATA.FUEL_USED_IDX) = New LimitData(2, 0, 3000, 0, 0, 0, 0)       ' FUEL USD
        Limits(TURB_DATA.BATT1_IDX) = New LimitData(4, 200, 240, 300, 320, 0, 0)      ' BUS-V
        Limits(TURB_DATA.BATT2_IDX) = New LimitData(4, 200, 240, 300, 320, 0, 0)      ' ALT-V
        For idx = TURB_DATA.SPARE1_IDX To TURB_DATA.SPARE6_IDX
            Limits(idx) = New LimitData(2, 0, 100, 0, 0, 0, 0)                        ' SPARE
        Next

        ' Both numbers are the slot index. Bit 0 of the flag marks values held in tenths, which
        ' are the gauges whose turbine_steps entry is fractional, plus MPG, whose flag FuelUnitsIndex
        ' also fixes at 9. Turbine gauges keep the flag given here, since Gauge sets no others for
        ' them.
        Gauges(0) = New Gauge(0, 0, Limits(0), AMPS1_LABEL, 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "AMP")
        Gauges(1) = New Gauge(1, 1, Limits(1), AMPS2_LABEL, 0, "YELLOW", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "AMP")
        Gauges(2) = New Gauge(2, 2, Limits(2), END_LABEL, 0, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "MIN")
        Gauges(3) = New Gauge(3, 3, Limits(3), FF_LABEL, 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GPH")
        Gauges(4) = New Gauge(4, 4, Limits(4), ENG_FP_LABEL, 1, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "PSI")
        Gauges(5) = New Gauge(5, 5, Limits(5), ITT_LABEL, 0, "GREEN", "YELLOW", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")
        Gauges(6) = New Gauge(6, 6, Limits(6), LTANK_LABEL, 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")
        Gauges(7) = New Gauge(7, 7, Limits(7), RTANK_LABEL, 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")
        Gauges(8) = New Gauge(8, 8, Limits(8), MPG_LABEL, 9, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "MPG")
        Gauges(9) = New Gauge(9, 9, Limits(9), Ng_LABEL, 1, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "%")
        Gauges(10) = New Gauge(10, 10, Limits(10), Np_LABEL, 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "RPM")
        ' As in PistonDisplay, OAT gets flag 128 only when a version above 105 is given.
        If vers > 105 Then
            Gauges(11) = New Gauge(11, 11, Limits(11), OAT_LABEL, 128, "GREEN", "GREEN", "GREEN", "CLEAR", "CLEAR", "WHITE", "DEG")
        Else
            Gauges(11) = New Gauge(11, 11, Limits(11), OAT_LABEL, 0, "GREEN", "GREEN", "GREEN", "CLEAR", "CLEAR", "WHITE", "DEG")
        End If
        Gauges(12) = New Gauge(12, 12, Limits(12), OILT_LABEL, 0, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")
        Gauges(13) = New Gauge(13, 13, Limits(13), OILP_LABEL, 0, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "PSI")
        Gauges(14) = New Gauge(14, 14, Limits(14), POWER_LABEL, 1, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "%")
        Gauges(15) = New Gauge(15, 15, Limits(15), REM_LABEL, 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")
        Gauges(16) = New Gauge(16, 16, Limits(16), REQ_LABEL, 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")
        Gauges(17) = New Gauge(17, 17, Limits(17), RES_LABEL, 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")
        Gauges(18) = New Gauge(18, 18, Limits(18), TORQUE_LABEL, 1, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "%")
        Gauges(19) = New Gauge(19, 19, Limits(19), USD_LABEL, 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")
        Gauges(20) = New Gauge(20, 20, Limits(20), BATT1_LABEL, 1, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "VDC")
        Gauges(21) = New Gauge(21, 21, Limits(21), BATT2_LABEL, 1, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "VDC")
        ' The spares are filled so that no entry in Gauges is left Nothing; GetLabel names them
        ' SPARE1 to SPARE6.
        For idx = TURB_DATA.SPARE1_IDX To TURB_DATA.SPARE6_IDX
            Gauges(idx) = New Gauge(idx, idx, Limits(idx), "SPARE" & (idx - TURB_DATA.SPARE1_IDX + 1), 0, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "")
        Next

        ' The main display's 14 positions come first: the gauges a turbine panel watches, leaving
        ' out OAT, ENDURNCE, FUEL REM, FUEL REQ and FUEL RES, which the display page combines with
        ' others. The other positions take the remaining gauges, and the last repeats SPARE5.
        Dim order() As Byte = {18, 5, 9, 10, 3, 13, 12, 4, 20, 0, 6, 7, 14, 19, _
            1, 2, 8, 11, 15, 16, 17, 21, 22, 23, 24, 25, 26, 26}
        Array.Copy(order, MappedGauges, MappedGauges.Length)
    End Sub

    Public Sub New()

        ' Version 105 is the default, which gives the OAT gauge flag 0.
        init(105)
    End Sub
    Public Sub New(ByVal edm_version As Integer)

        init(edm_version)
    End Sub
End Class
