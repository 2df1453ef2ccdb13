' Keeps the wizard's zoomed limit gauge, its per-band limit controls (Band1 to Band5) and the
' small preview gauges in step. The Bands and GaugeColors arrays are the shared cache for this.
' The Band controls' Changed handlers and Gauge_Change (needle drags) write into it, and SetBands
' reads it to rebuild the zoomed gauge's bands and draggable needles. ConfigureGauge loads a gauge
' from stored limits and fills the same cache for the zoomed gauge. It then calls SmoothScale,
' which picks the tick spacing and may offer the scale-change dialog. Edits are ignored while
' InitDetail is set, and each accepted edit sets GaugeChanged and NeedPreview.
Imports GMS.Instruments.Common

Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

    'Propagate current bandcnt setting to display
    Private Sub SetBands(ByRef ctl As GMS.Instruments.LGauge.LGauge)
        ' Rebuilds ctl's bands from the Bands and GaugeColors caches. For the zoomed Gauge it also
        ' rebuilds one snapping needle per band, then re-smooths the tick scale. It works on
        ' whichever gauge is passed, but only Gauge gets min/max clamping, needles and tick
        ' labels.
        Dim z As DisplayCfgData
        Dim i As Integer
        Dim step_size As Double
        Dim index As Double
        Dim needle As GMS.Instruments.LGauge.LinearNeedle
        Dim DataMode As Boolean
        Dim HighLimit As Double
        Dim highlimit_ok As Boolean
        Dim LowLimit As Double
        Dim lowlimit_ok As Boolean
        Try
            ' Before initialisation nothing is rebuilt; Exit_Path only re-enables tick labels on
            ' the zoomed gauge.
            If Not Initialized Then GoTo Exit_Path
            DataMode = False
            z = EDM.GetGauge(CType(ctl.Tag, Byte)).DispCfg
            ' The step comes from the limit type and is used twice: as SetBand's step and as each
            ' needle's snap increment.
            step_size = GetLimitStep(z.limit_idx)

            Dim FF As Boolean = False
            Dim RPM As Boolean = False

            If TurbineMode() Then
                If z.limit_idx = 3 Then
                    ' When units_idx is 0 the step is divided by ten, e.g. a step of 5 becomes
                    ' 0.5; any other units_idx keeps it unchanged.
                    step_size = step_size / IIf(EDM.Cfg.units_idx > 0, 1, 10)
                End If
            Else
                ' Tags 12 and 13 mark the FF and RPM gauges. They get their own band widths below
                ' and skip smoothing.
                FF = ctl.Tag = 12
                RPM = ctl.Tag = 13

                'Only OVER load advisory requires integral divisions
                If z.limit_idx = 7 Then
                    step_size = step_size / IIf(EDM.Cfg.units_idx > 0, 1, 10)
                End If

                'Wierd special check for LHT
                If z.limit_idx = 8 Then
                    ' For limit type 8 the GetLimitStep value is replaced outright: 1 when
                    ' FPTransducer is above 2, otherwise 0.5.
                    step_size = IIf(EDM.Cfg.FPTransducer > 2, 1, 0.5)
                End If
            End If


            ' One limit control and label is shown per band, and Band1/lbl1 are left as they are.
            ' For example, 3 bands shows Band2 and Band3 and hides Band4 and Band5.
            Band5.Visible = IIf(ctl.Scales(0).Bands.Count = 5, True, False)
            Band4.Visible = IIf(ctl.Scales(0).Bands.Count > 3, True, False)
            Band3.Visible = IIf(ctl.Scales(0).Bands.Count > 2, True, False)
            Band2.Visible = IIf(ctl.Scales(0).Bands.Count > 1, True, False)

            lbl5.Visible = IIf(ctl.Scales(0).Bands.Count = 5, True, False)
            lbl4.Visible = IIf(ctl.Scales(0).Bands.Count > 3, True, False)
            lbl3.Visible = IIf(ctl.Scales(0).Bands.Count > 2, True, False)
            lbl2.Visible = IIf(ctl.Scales(0).Bands.Count > 1, True, False)

            If ctl Is Gauge Then
                'Make sure local GaugeMin is <= MIN scale temporarily
                GaugeMin.Value = IIf(ctl.Scales(0).MinValue < CType(GaugeMin.Minimum, Double), GaugeMin.Minimum, ctl.Scales(0).MinValue)

                'Make sure local GaugeMax is >= MAX scale temporarily
                GaugeMax.Value = IIf(ctl.Scales(0).MaxValue > CType(GaugeMax.Maximum, Double), GaugeMax.Maximum, ctl.Scales(0).MaxValue)

                ' The scale takes the clamped values, so a scale wider than the GaugeMin/GaugeMax
                ' controls allow is narrowed to their bounds.
                Gauge.Scales(0).MaxValue = GaugeMax.Value
                Gauge.Scales(0).MinValue = GaugeMin.Value
            End If


            ' Band i spans Bands(i) to Bands(i+1), and the last band runs to the scale maximum.
            ' For example, cache 0, 60, 80 with max 100 gives 0–60, 60–80 and 80–100.
            For i = 0 To ctl.Scales(0).Bands.Count - 1

                If (i = ctl.Scales(0).Bands.Count - 1) Then
                    SetBand(ctl.Scales(0).Bands(i), CDec(Bands(i)), CDec(ctl.Scales(0).MaxValue), CDec(step_size))
                Else
                    SetBand(ctl.Scales(0).Bands(i), CDec(Bands(i)), CDec(Bands(i + 1)), CDec(step_size))
                End If

                ' Inner and Outer set the band strip's extent. Turbine and default gauges use a
                ' 0.2-wide strip, while FF and RPM use 0.15-wide strips at their own offsets.
                If TurbineMode() Then
                    ctl.Scales(0).Bands(i).Inner = 0.7
                    ctl.Scales(0).Bands(i).Outer = 0.9
                ElseIf FF Then
                    ctl.Scales(0).Bands(i).Inner = 0.65
                    ctl.Scales(0).Bands(i).Outer = 0.8
                ElseIf RPM Then
                    ctl.Scales(0).Bands(i).Inner = 0.45
                    ctl.Scales(0).Bands(i).Outer = 0.6

                Else
                    ctl.Scales(0).Bands(i).Inner = 0.7
                    ctl.Scales(0).Bands(i).Outer = 0.9

                End If

                ctl.Scales(0).Bands(i).BackColor = GaugeColors(i)
            Next

            If ctl Is Gauge Then
                ' Needles are rebuilt from scratch so their count matches the band count;
                ' Gauge_Change relies on this to read one value per band.
                ctl.Scales(0).Needles.RemoveAll()

                For i = 0 To ctl.Scales(0).Bands.Count - 1
                    needle = New GMS.Instruments.LGauge.LinearNeedle
                    ' Needles are staggered. Needle i spans i*0.1 to 0.5+i*0.1, e.g. the third
                    ' spans 0.2–0.7, so needles at the same value don't fully overlap.
                    index = i * 0.1
                    needle.Inner = CType(index, Single)
                    needle.Outer = CType(0.5 + index, Single)
                    needle.Width = 0.05
                    needle.Width = 0.15
                    needle.BackColor = GaugeColors(i)
                    ' Each needle starts on its band's start value and snaps to step_size, so a
                    ' drag lands on the same grid SetBand used.
                    needle.Value = ctl.Scales(0).Bands(i).StartValue
                    needle.SnapIncrement = step_size
                    needle.Snap = True

                    ' Whether the user may drag the needles depends on OKtoChange for this limit
                    ' type.
                    If OKtoChange(z.limit_idx) Then
                        needle.MouseControl = True
                    Else
                        needle.MouseControl = False
                    End If

                    ctl.Scales(0).Needles.Add(needle)
                Next
            End If


            'MAJOR HACK-We don't want values SMOOTHED for defaults
            If TurbineMode() Then

                ' The span is taken before SmoothScale. In DataMode the major tick delta is then
                ' forced to a quarter of it, e.g. 0–200 gives 50, overriding SmoothScale's choice.
                HighLimit = ctl.Scales(0).MaxValue - ctl.Scales(0).MinValue

                DataMode = False

                If (z.limit_idx = 6 Or z.limit_idx = 7) Then
                    DataMode = True
                End If

                SmoothScale(ctl, z)

                If DataMode Then
                    ctl.Scales(0).Ticks(0).Delta = CType(HighLimit / 4, Single)
                End If
            Else

                'LHT update            
                If FF Or RPM Then GoTo Exit_Path
                ' FF and RPM gauges jumped to Exit_Path above, so their ticks keep whatever
                ' spacing they already had.
                HighLimit = ctl.Scales(0).MaxValue - ctl.Scales(0).MinValue

                DataMode = False

                ' Outside turbine mode, limit indexes 12 and 13, rather than 6 and 7, select the
                ' quarter-span override.
                If (CBool(z.limit_idx = 12) Or CBool(z.limit_idx = 13)) Then
                    DataMode = True
                End If

                SmoothScale(ctl, z)

                If DataMode Then
                    ctl.Scales(0).Ticks(0).Delta = CType(HighLimit / 4, Single)
                End If
            End If

Exit_Path:
            ' This runs on every path, including the uninitialised jump.
            If ctl Is Gauge Then
                ctl.Scales(0).Ticks(0).LabelVisible = True
            End If

        Catch ex As Exception
            ' Failures are only logged, so the gauge can be left partly rebuilt.
            DbgOut(ex.ToString)
        End Try
    End Sub

    Private Sub BandCnt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BandCnt.ValueChanged
        Dim z As DisplayCfgData
        Dim highlimit_ok As Boolean
        Dim lowlimit_ok As Boolean
        Dim gaugemaxhold As Decimal

        ' Count changes made while the detail view is being filled are ignored.
        If InitDetail Then Return
        gaugemaxhold = GaugeMax.Value
        Try

            z = EDM.GetGauge(CType(LastCtlUsed.Tag, Byte)).DispCfg

            highlimit_ok = HighLimitRequired(z.data_idx)
            lowlimit_ok = LowLimitRequired(z.data_idx)

            ' This runs only when bands are added. Each limit is first clamped down to GaugeMax,
            ' then raised to its predecessor so they ascend. For example, with max 100, Band1 50
            ' and Band2 40, Band2 becomes 50.
            If BandCnt.Value > Gauge.Scales(0).Bands.Count Then
                'Adding new band so ensure the last band's (red) top 
                'is not greater than new scales maximum (local variable, since app scale hasn't been set)
                If Band5.Value > gaugemaxhold Then Band5.Value = gaugemaxhold
                If Band4.Value > gaugemaxhold Then Band4.Value = gaugemaxhold
                If Band3.Value > gaugemaxhold Then Band3.Value = gaugemaxhold
                If Band2.Value > gaugemaxhold Then Band2.Value = gaugemaxhold
                If Band1.Value > gaugemaxhold Then Band1.Value = gaugemaxhold

                'Adding new band so ensure LL = as high as 1st orange, as low as 2nd orange and lower red limit
                'IF 5th orange is increased, then increase red as well
                If Band2.Value < Band1.Value Then Band2.Value = Band1.Value
                ' Going bottom to top lets a raise cascade upward through every later band.
                If Band3.Value < Band2.Value Then Band3.Value = Band2.Value
                If Band4.Value < Band3.Value Then Band4.Value = Band3.Value
                If Band5.Value < Band4.Value Then Band5.Value = Band4.Value
            End If

            ' Alarm colours are locked according to whether this data type requires a high and a
            ' low limit.
            LockAlarmColors(z, highlimit_ok, lowlimit_ok)

            ' The band count is applied before SetBands, because SetBands loops over the gauge's
            ' own band count.
            SetBandCnt(Gauge, BandCnt.Value)
            SetBands(Gauge)

            NeedPreview = True
            GaugeChanged = True

        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The index matches the Bands slot, so band i's colour and start value stay paired.
    ''' </summary>
    Private Sub SetColor(ByVal index As Integer, ByVal ctl As WizardPanel.LimitCtl)

        GaugeColors(index) = ctl.ColorValue
    End Sub

    ''' <summary>
    ''' Band1 to Band5 each mirror their control into slots 0 to 4 of Bands and GaugeColors, which
    ''' SetBands draws from.
    ''' </summary>
    Private Sub Band1_Changed() Handles Band1.Changed
        If InitDetail Then Return
        Bands(0) = Band1.Value
        SetColor(0, Band1)
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub Band2_Changed() Handles Band2.Changed
        If InitDetail Then Return
        Bands(1) = Band2.Value
        SetColor(1, Band2)
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub Band3_Changed() Handles Band3.Changed
        If InitDetail Then Return
        Bands(2) = Band3.Value
        SetColor(2, Band3)
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub Band4_Changed() Handles Band4.Changed
        If InitDetail Then Return
        Bands(3) = Band4.Value
        SetColor(3, Band4)
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub Band5_Changed() Handles Band5.Changed
        If InitDetail Then Return
        Bands(4) = Band5.Value
        SetColor(4, Band5)
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub pointer_fixup()
        Dim i As Integer
        Dim temp As Double

        Try
            ' This makes one left-to-right pass of adjacent swaps over the first BandCnt.Value
            ' entries, carrying a larger value rightward. For example, 10, 40, 20, 30 becomes 10,
            ' 20, 30, 40.
            For i = 0 To BandCnt.Value - 2
                If Bands(i) > Bands(i + 1) Then
                    'Swap bands
                    temp = Bands(i + 1)
                    Bands(i + 1) = Bands(i)
                    Bands(i) = temp
                End If
            Next
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub

    'Capture gauge changes
    Private Sub Gauge_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gauge.Change
        Dim bandcnt As Integer
        Dim i As Integer
        If InitDetail Then Return
        Try
            ' The needle count equals the band count because SetBands adds one needle per band.
            bandcnt = Gauge.Scales(0).Needles.Count
            For i = 0 To bandcnt - 1
                Bands(i) = Gauge.Scales(0).Needles(i).Value
            Next

            pointer_fixup()

            ' Visible alarm controls follow the needles: low takes the second limit and high takes
            ' the last.
            If LowAlarm.Visible Then
                LowAlarm.Value = CDec(Bands(1))
            End If

            If HighAlarm.Visible Then
                HighAlarm.Value = CDec(Bands(bandcnt - 1))
            End If


            ' Values are pushed back into the Band controls, guarded so only existing bands are
            ' written.
            If bandcnt > 0 Then Band1.Value = Bands(0)
            If bandcnt > 1 Then Band2.Value = Bands(1)
            If bandcnt > 2 Then Band3.Value = Bands(2)
            If bandcnt > 3 Then Band4.Value = Bands(3)
            If bandcnt > 4 Then Band5.Value = Bands(4)

            GaugeChanged = True
            NeedPreview = True
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a placeholder digit pattern for a value label: one decimal place when bit 0 of
    ''' dp_loc is set, otherwise three whole digits.
    ''' </summary>
    Private Function ValueStr(ByVal g As DisplayCfgData) As String
        If (g.dp_loc And 1) > 0 Then Return "00.0"
        Return "000"
    End Function

    'Largegauge configuration
    Public Sub ConfigureGauge(ByVal idx As Integer, ByVal g As DisplayCfgData, ByVal l As LimitData, ByVal primary As Boolean)
        Dim display As GMS.Instruments.LGauge.LGauge
        Dim b As Color
        Try
            ' Maps idx to its preview gauge and value label. EGT and CHT scales have no value
            ' label, and any other idx returns without changing anything.
            Select Case idx
                Case CType(GaugeIX.TANK1, Integer)
                    Value0.Text = ValueStr(g)
                    display = Gauge0
                Case CType(GaugeIX.TANK2, Integer)
                    Value1.Text = ValueStr(g)
                    display = Gauge1
                Case CType(GaugeIX.TANK3, Integer)
                    Value2.Text = ValueStr(g)
                    display = Gauge2
                Case CType(GaugeIX.TANK4, Integer)
                    Value3.Text = ValueStr(g)
                    display = Gauge3
                Case CType(GaugeIX.CMB, Integer)
                    Value4.Text = ValueStr(g)
                    display = Gauge4
                Case CType(GaugeIX.CDV, Integer)
                    Value5.Text = ValueStr(g)
                    display = Gauge5
                Case CType(GaugeIX.DISCRETES, Integer)
                    Value6.Text = ValueStr(g)
                    display = Gauge6
                Case CType(GaugeIX.TAKEOFF_CFG, Integer)
                    Value7.Text = ValueStr(g)
                    display = Gauge7
                Case CType(GaugeIX.ALARM_CFG, Integer)
                    Value8.Text = ValueStr(g)
                    display = Gauge8
                Case GaugeIX.EGT
                    display = EGTScale
                Case GaugeIX.CHT
                    display = CHTScale
                Case CType(GaugeIX.TRIP_TOTAL0, Integer)
                    display = TG00
                    TG00Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL1, Integer)
                    display = TG01
                    TG01Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL2, Integer)
                    display = TG02
                    TG02Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL3, Integer)
                    display = TG03
                    TG03Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL4, Integer)
                    display = TG04
                    TG04Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL5, Integer)
                    display = TG05
                    TG05Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL6, Integer)
                    display = TG06
                    TG06Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL7, Integer)
                    display = TG07
                    TG07Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL8, Integer)
                    display = TG08
                    TG08Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL9, Integer)
                    display = TG09
                    TG09Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL10, Integer)
                    display = TG10
                    TG10Val.Text = ValueStr(g)
                Case CType(GaugeIX.TRIP_TOTAL11, Integer)
                    display = TG11
                    TG11Val.Text = ValueStr(g)
                Case Else
                    Return
            End Select
            ConfigureGauge(display, g, l)
            ' The caption is red for the primary gauge and white for all others.
            display.Captions(0).Color = IIf(primary, Color.Red, Color.White)

        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub

    'One linear gauge from its display configuration and limits: RangeCnt limits bound RangeCnt - 1 bands
    Public Sub ConfigureGauge(ByVal ctl As GMS.Instruments.LGauge.LGauge, ByVal g As DisplayCfgData, ByVal l As LimitData)
        Dim places As Integer = 1
        Dim loading As Boolean = m_LoadingData
        Dim i As Integer
        Try
            ' A one-decimal gauge holds its limits in tenths.
            If g.dp_loc And GaugeMode.gmDecimalOne Then places = 10
            SetBandCnt(ctl, l.RangeCnt - 1)
            ' For example, stored limits 0, 500, 900, 1000 on a one-decimal gauge give bands 0–50,
            ' 50–90 and 90–100 on a 0–100 scale.
            For i = 0 To l.RangeCnt - 2
                ctl.Scales(0).Bands(i).StartValue = l(i) / places
                ctl.Scales(0).Bands(i).StopValue = l(i + 1) / places
                ' Band i's colour comes from entry i of g.colors through ColorLookup.
                ctl.Scales(0).Bands(i).BackColor = ColorLookup(g.colors(i))
                ' The zoomed gauge's band cache, which SetBands applies, follows it as on opening.
                If ctl Is Gauge Then
                    Bands(i) = ctl.Scales(0).Bands(i).StartValue
                    GaugeColors(i) = ctl.Scales(0).Bands(i).BackColor
                End If
            Next
            ctl.Scales(0).MinValue = l(0) / places
            ctl.Scales(0).MaxValue = l(l.RangeCnt - 1) / places
            ctl.Text = GetUnits(g.data_idx)
            ' A gauge read from the EDM has no label; it is named from its limit index.
            If g.label = "" Then g.label = Globals.GetLabel(g.limit_idx)
            ctl.Captions(0).Text = GetFuelLabel(g)
            ' Loading data, so SmoothScale shows no scale change message.
            m_LoadingData = True
            ' SmoothScale may move the scale's min or max, so the tick ranges are stretched to the
            ' scale only after it.
            SmoothScale(ctl, g)
            For i = 0 To ctl.Scales(0).Ticks.Count - 1
                ctl.Scales(0).Ticks(i).StartValue = ctl.Scales(0).MinValue
                ctl.Scales(0).Ticks(i).StopValue = ctl.Scales(0).MaxValue
            Next
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
        ' The flag is restored outside the Try, so an exception still leaves it as it was before
        ' the call.
        m_LoadingData = loading
    End Sub

    Private Sub OutputScaleChangedMsg(ByVal gauge_name As String)
        Dim infoData As ScaleChangeInfo

        ' The dialog appears only when suppression is not set, AutoLoad is off and no data is
        ' loading. Ticking cbDoNotShow sets ScaleChangeMsgDisplayed, which silences every later
        ' call.
        If Not ScaleChangeMsgDisplayed And Not AutoLoad And Not m_LoadingData Then
            infoData = New ScaleChangeInfo()
            infoData.GaugeName = gauge_name
            infoData.ShowDialog()
            If infoData.cbDoNotShow.Checked = True Then
                ScaleChangeMsgDisplayed = True
            End If
            ' The modal form is disposed once ShowDialog returns.
            infoData.Dispose()
        End If
    End Sub

    Private Sub SmoothScale(ByRef ctl As GMS.Instruments.LGauge.LGauge, ByRef g As DisplayCfgData)
        Dim step_size As Double
        Dim tick_range As Double
        Dim tick_delta As Double
        Dim tickcount As Integer
        Try

            tick_range = ctl.Scales(0).MaxValue - ctl.Scales(0).MinValue

            If TurbineMode() Then

                'Additionally display 100% scale integral
                If (ctl.Tag < 12) And (g.data_idx <> 6) And (g.data_idx <> 7) Then

                    Select Case g.data_idx
                        Case 20, 21
                            tickcount = ChooseStepSize(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, GAUGE_TYPE.BAT, True)
                            If create_integral_limits(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, g.label, tickcount, GAUGE_TYPE.BAT) Then
                                OutputScaleChangedMsg(g.label)
                            End If

                        Case 11
                            tickcount = ChooseStepSize(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, GAUGE_TYPE.OAT, True)
                            If create_integral_limits(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, g.label, tickcount, GAUGE_TYPE.OAT) Then
                                OutputScaleChangedMsg(g.label)
                            End If

                        Case Else
                            tickcount = ChooseStepSize(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, GAUGE_TYPE.OTHER, True)
                            If create_integral_limits(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, g.label, tickcount, GAUGE_TYPE.OTHER) Then
                                OutputScaleChangedMsg(g.label)
                            End If

                    End Select

                End If

            Else
                'OVERTORQUE

                If (ctl.Tag < 12) And (g.data_idx <> 22) And (g.data_idx <> 23) And (g.data_idx <> 45) Then

                    Select Case g.data_idx
                        Case 1
                            tickcount = ChooseStepSize(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, GAUGE_TYPE.BAT, True)
                            If create_integral_limits(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, g.label, tickcount, GAUGE_TYPE.BAT) Then
                                OutputScaleChangedMsg(g.label)
                            End If

                        Case 25
                            tickcount = ChooseStepSize(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, GAUGE_TYPE.OAT, EDM.Cfg.OAT_Is_F)
                            If create_integral_limits(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, g.label, tickcount, GAUGE_TYPE.OAT) Then
                                OutputScaleChangedMsg(g.label)
                            End If

                        Case Else
                            tickcount = ChooseStepSize(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, GAUGE_TYPE.OTHER, True)
                            If create_integral_limits(ctl.Scales(0).MaxValue, ctl.Scales(0).MinValue, g.label, tickcount, GAUGE_TYPE.OTHER) Then
                                OutputScaleChangedMsg(g.label)
                            End If

                    End Select

                End If

            End If

            ' The range is read again after create_integral_limits, so the delta uses the scale as
            ' it now stands.
            tick_range = ctl.Scales(0).MaxValue - ctl.Scales(0).MinValue
            ' For example, a 0–200 scale with 5 ticks gives a major delta of 50.
            tick_delta = tick_range / (tickcount - 1)
            ctl.Scales(0).Ticks(0).Delta = CType(tick_delta, Single)

            ' Sets the minor delta by exact match on the major delta: 100 gives 50, 25 gives 5, 20
            ' gives 5, 10 gives 5, 5 gives 1, and anything else gives half (50 gives 25).
            ' Afterwards tag 13, or tag 12 outside turbine mode, sets minor equal to major.
            Select Case tick_delta
                Case 100
                    ctl.Scales(0).Ticks(1).Delta = tick_delta / 2
                Case 25
                    ctl.Scales(0).Ticks(1).Delta = tick_delta / 5
                Case 20
                    ctl.Scales(0).Ticks(1).Delta = tick_delta / 4
                Case 10
                    ctl.Scales(0).Ticks(1).Delta = tick_delta / 2
                Case 5
                    ctl.Scales(0).Ticks(1).Delta = tick_delta / 5
                Case Else
                    ctl.Scales(0).Ticks(1).Delta = tick_delta / 2
            End Select

            'LHT SPECIFIC - RPM needs trueli minor delta to be same as major delta
            If ((Not TurbineMode()) And (ctl.Tag = 12)) Or (ctl.Tag = 13) Then ctl.Scales(0).Ticks(1).Delta = CType(tick_delta, Single)

        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try

    End Sub

    Private Sub AddLabel(ByVal label As String)
        Dim i As Integer
        ' FindString matches case-insensitively on the start of an item, so a label that is a
        ' prefix of an existing entry is not added.
        i = lbGauges.FindString(label)
        If i = -1 Then
            lbGauges.Items.Add(label)
        End If
    End Sub

    Private Function GetFuelLabel(ByVal g As DisplayCfgData) As String
        Dim tank_count As Integer
        Dim label As String = g.label

        ' Tank labels are based on the total of main and aux tanks. With 1 tank, data_idx 22 reads
        ' MAIN. With 3 or 4 tanks, 22 reads MAIN and 45 reads AUX. Other counts or indexes keep
        ' g.label.
        tank_count = EDM.MainTankCount + EDM.AuxTankCount

        Select Case tank_count
            Case 1
                If g.data_idx = 22 Then
                    label = "MAIN"
                End If
            Case 3, 4
                If g.data_idx = 22 Then
                    label = "MAIN"
                ElseIf g.data_idx = 45 Then
                    label = "AUX"
                End If
        End Select
        Return label
    End Function

    Private Sub AmpsLoad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmpsCharge.CheckedChanged, AmpsLoad.CheckedChanged
        Try
            Dim z As DisplayCfgData
            z = EDM.GetGauge(CType(LastCtlUsed.Tag, Byte)).DispCfg
            ' One handler serves both boxes. A checked AmpsLoad sets dp_loc to 24 and a checked
            ' AmpsCharge sets it to 20, and each then reapplies the defaults through
            ' btnGaugeDefaults_Click; an unchecked box does nothing.
            If AmpsLoad.Checked = True Then
                z.dp_loc = 24
                btnGaugeDefaults_Click(sender, e)
            End If
            If AmpsCharge.Checked = True Then
                z.dp_loc = 20
                btnGaugeDefaults_Click(sender, e)
            End If
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub
End Class
