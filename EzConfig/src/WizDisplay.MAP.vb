' Runs the MAP dial editor on the wizard page, plus preset band layouts for the RPM dial.
' Double-clicking the small MAP gauge copies its scale, bands (annulars), colours and needle into
' the larger MapGauge and its numeric controls. RefreshMAP rebuilds MapGauge from those controls
' after each edit, and the edit handlers set GaugeChanged and NeedPreview. MapUnzoom_Click copies
' MapGauge back to MAP and writes the band boundaries and colour numbers into EDM.Limits.
' MAP_DoubleClick must run before the edits and MapUnzoom_Click, because it loads the GaugeColors
' array and the control limits they rely on.
#Region "Imports"

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports GMS.Instruments.Common
Imports GMS.Instruments.LGauge
Imports GMS.Instruments.AGauge

#End Region

Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

#Region "Methods"

    ''' <summary>
    ''' Applies a preset colour layout to the RPM bands for whichever radio button is checked. A
    ''' preset is applied only when the band count differs from its own, so a second event from the
    ''' button being unchecked, or a re-check of the same preset, leaves the bands alone. Band start
    ''' values are fixed offsets below RPMHiAlarm. RPMBand1's value is not touched here.
    ''' </summary>
    Private Sub RPMRB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPMRG.CheckedChanged, RPMRYG.CheckedChanged, RPMRGRG.CheckedChanged, RPMRYGRG.CheckedChanged
        If RPMRG.Checked And RPMBandCnt.Value <> 2 Then
            RPMBandCnt.Value = 2
            RPMBand1.ColorValue = Color.Lime
            RPMBand2.ColorValue = Color.Red
            RPMBand2.Value = RPMHiAlarm.Value
            RefreshRPM()
        ElseIf RPMRYG.Checked And RPMBandCnt.Value <> 3 Then
            RPMBandCnt.Value = 3
            RPMBand1.ColorValue = Color.Lime
            RPMBand2.ColorValue = Color.Yellow
            RPMBand3.ColorValue = Color.Red
            ' With RPMHiAlarm at 2700, the yellow band starts at 2650 and the red band at 2700.
            RPMBand2.Value = RPMHiAlarm.Value - 50
            RPMBand3.Value = RPMHiAlarm.Value
            RefreshRPM()
        ElseIf RPMRGRG.Checked And RPMBandCnt.Value <> 4 Then
            RPMBandCnt.Value = 4
            RPMBand1.ColorValue = Color.Lime
            RPMBand2.ColorValue = Color.Red
            RPMBand3.ColorValue = Color.Lime
            RPMBand4.ColorValue = Color.Red
            ' With RPMHiAlarm at 2700, the bands start at 2300 (red), 2400 (green) and 2700 (red).
            RPMBand2.Value = RPMHiAlarm.Value - 400
            RPMBand3.Value = RPMHiAlarm.Value - 300
            RPMBand4.Value = RPMHiAlarm.Value
            RefreshRPM()
        ElseIf RPMRYGRG.Checked And RPMBandCnt.Value <> 5 Then
            RPMBandCnt.Value = 5
            RPMBand1.ColorValue = Color.Lime
            RPMBand2.ColorValue = Color.Red
            RPMBand3.ColorValue = Color.Lime
            RPMBand4.ColorValue = Color.Yellow
            RPMBand5.ColorValue = Color.Red
            RPMBand2.Value = RPMHiAlarm.Value - 400
            RPMBand3.Value = RPMHiAlarm.Value - 300
            RPMBand4.Value = RPMHiAlarm.Value - 50
            RPMBand5.Value = RPMHiAlarm.Value
            RefreshRPM()
        End If
    End Sub

    ''' <summary>
    ''' Opens the MAP zoom editor. It clamps MAP's scale to the allowed range, sets up the alarm and
    ''' band controls, and copies MAP's annulars into MapGauge and the band controls. The two
    ''' RefreshMAP calls then normalise the bands.
    ''' </summary>
    Private Sub MAP_DoubleClick(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MAP.DoubleClick

        If Not Initialized Then Exit Sub

        Try
            Dim Maximum As Double
            Dim Minimum As Double
            Dim I As Integer

            ' These are the allowed limits for the MAP reading. They bound the scale and every
            ' numeric control below.
            Maximum = MaximumValue(MFD_MAP_IDX.MAP_MAP_IDX)
            Minimum = MinimumValue(MFD_MAP_IDX.MAP_MAP_IDX)

            ' Index 14 is used throughout for MAP: the alarm flags, OKtoChange and
            ' m_DetailLimitIdx all use it.
            Dim HiAlarm As Boolean = EDM.Gauges(14).HighAlarmReqd
            Dim LoAlarm As Boolean = EDM.Gauges(14).LowAlarmReqd
            btnMAPDefaults.Visible = True
            MapUnzoom.Visible = True
            ' Without permission the zoom still opens, but the message is shown and the defaults
            ' and unzoom buttons are hidden.
            If EDM.Cfg.IsPrimary AndAlso Not OKtoChange(14) Then
                MessageBox.Show(CANNOT_MODIFY)
                btnMAPDefaults.Visible = False
                MapUnzoom.Visible = False
            End If
            m_DetailLimitIdx = 14
            MAPZoom.BringToFront()
            EnableNavigation(False)

            ' Pulls MAP's own scale inside the allowed limits before MapGauge copies it, so the
            ' editor never starts outside them.
            If MAP.Scales(0).MaxValue > Maximum Then MAP.Scales(0).MaxValue = Maximum
            If MAP.Scales(0).MinValue < Minimum Then MAP.Scales(0).MinValue = Minimum
            MapGauge.Scales(0).MaxValue = MAP.Scales(0).MaxValue
            MapGauge.Scales(0).MinValue = MAP.Scales(0).MinValue
            MapMax.Value = MAP.Scales(0).MaxValue

            lblHiMapAlarm.Visible = HiAlarm
            MapHiAlarm.Visible = HiAlarm
            If LoAlarm Then
                MapMin.Value = MAP.Scales(0).MinValue
            End If
            MapMin.Visible = LoAlarm
            MapLoAlarm.Visible = LoAlarm
            lblMapLoAlarm.Visible = LoAlarm
            lblMapMin.Visible = LoAlarm
            ' The minimum band count is one plus one for each required alarm. For example, with
            ' both alarms required it is 3.
            MapBandCnt.Minimum = 1
            If HiAlarm Then MapBandCnt.Minimum += 1
            If LoAlarm Then MapBandCnt.Minimum += 1

            MapMax.Maximum = Maximum
            MapMax.Minimum = Minimum
            MapMin.Maximum = Maximum
            MapMin.Minimum = Minimum

            MAPBand1.Maximum = Maximum
            MAPBand1.Minimum = Minimum
            MAPBand2.Maximum = Maximum
            MAPBand2.Minimum = Minimum
            MAPBand3.Maximum = Maximum
            MAPBand3.Minimum = Minimum
            MAPBand4.Maximum = Maximum
            MAPBand4.Minimum = Minimum
            MAPBand5.Maximum = Maximum
            MAPBand5.Minimum = Minimum

            ' Assigning the band count can throw, for example when the annular count is outside
            ' MapBandCnt's limits. In that case the editor falls back to 3 default bands and
            ' returns, which also skips the enable block at the end.
            Try
                MapBandCnt.Value = MAP.Scales(0).Annulars.Count
                SetAnnularsCnt(MapGauge, MAP.Scales(0).Annulars.Count)
            Catch ex As Exception
                MapBandCnt.Value = 3
                SetAnnularsCnt(MapGauge, 3)
                Call btnMAPDefaults_Click(sender, e)
                Exit Sub
            End Try

            ' GaugeColors keeps each band's colour by index. RefreshMAP and MapUnzoom_Click later
            ' read and overwrite it.
            For I = 0 To MapGauge.Scales(0).Annulars.Count - 1
                GaugeColors(I) = CType(MAP.Scales(0).Annulars(I), Shape).BackColor
                MapGauge.Scales(0).Annulars(I).StartValue = MAP.Scales(0).Annulars(I).StartValue
                MapGauge.Scales(0).Annulars(I).StopValue = MAP.Scales(0).Annulars(I).StopValue
                CType(MapGauge.Scales(0).Annulars(I), Shape).BackColor = GaugeColors(I)
            Next
            ' Only start values go into the band controls, because RefreshMAP derives each band's
            ' stop from the next band's start. When the high alarm is required, the top band's
            ' colour is forced to red.
            If MapGauge.Scales(0).Annulars.Count = 5 Then
                MAPBand5.ColorValue = IIf(HiAlarm, Color.Red, GaugeColors(4))
                MAPBand5.Value = MAP.Scales(0).Annulars(4).StartValue
                MAPBand4.ColorValue = GaugeColors(3)
                MAPBand4.Value = MAP.Scales(0).Annulars(3).StartValue
                MAPBand3.ColorValue = GaugeColors(2)
                MAPBand3.Value = MAP.Scales(0).Annulars(2).StartValue
                MAPBand2.ColorValue = GaugeColors(1)
                MAPBand2.Value = MAP.Scales(0).Annulars(1).StartValue
            End If
            If MapGauge.Scales(0).Annulars.Count = 4 Then
                MAPBand4.ColorValue = IIf(HiAlarm, Color.Red, GaugeColors(3))
                MAPBand4.Value = MAP.Scales(0).Annulars(3).StartValue
                MAPBand3.ColorValue = GaugeColors(2)
                MAPBand3.Value = MAP.Scales(0).Annulars(2).StartValue
                MAPBand2.ColorValue = GaugeColors(1)
                MAPBand2.Value = MAP.Scales(0).Annulars(1).StartValue
            End If
            If MapGauge.Scales(0).Annulars.Count = 3 Then
                MAPBand3.ColorValue = IIf(HiAlarm, Color.Red, GaugeColors(2))
                MAPBand3.Value = MAP.Scales(0).Annulars(2).StartValue
                MAPBand2.ColorValue = IIf(LoAlarm, Color.Lime, GaugeColors(1))
                MAPBand2.Value = MAP.Scales(0).Annulars(1).StartValue
            End If
            If MapGauge.Scales(0).Annulars.Count = 2 Then
                MAPBand2.ColorValue = IIf(HiAlarm, Color.Red, GaugeColors(1))
                MAPBand2.Value = MAP.Scales(0).Annulars(1).StartValue
            End If
            ' The low-alarm control mirrors the second band's start, because that start is where
            ' the bottom band ends.
            MapLoAlarm.Value = MAPBand2.Value
            MAPBand1.ColorValue = IIf(LoAlarm, Color.Red, GaugeColors(0))
            MAPBand1.Value = MAP.Scales(0).Annulars(0).StartValue
            MapGauge.Scales(0).Needles(0).Value = MAP.Scales(0).Needles(0).Value

            MapBandCnt.Value = MapGauge.Scales(0).Annulars.Count
            ' The second call runs with the MapMax, MapMin and band values that the first call
            ' wrote back from the tick-adjusted scale.
            RefreshMAP()
            RefreshMAP()

            ' Loading the controls above can raise their ValueChanged handlers, which set
            ' GaugeChanged. Clearing it here means opening the zoom alone does not count as an
            ' edit.
            GaugeChanged = False
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try

        Try
            Dim Enabled As Boolean = OKtoChange(14)
            MapMax.Enabled = Enabled
            MapUnzoom.Visible = Enabled
            MapHiAlarm.Enabled = Enabled
            gbMAPBands.Enabled = Enabled
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Closes the zoom and commits it. MAP takes MapGauge's scale, annulars, needle and ticks, and
    ''' EDM.Limits for the MAP gauge receives the boundaries and colours.
    ''' </summary>
    Private Sub MapUnzoom_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MapUnzoom.Click

        If Not Initialized Then Exit Sub

        Try
            Dim I, AnnularsCnt As Integer

            ' The count is read before SetAnnularsCnt resizes MAP. It sizes both the boundary loop
            ' and RangeCnt.
            AnnularsCnt = MapGauge.Scales(0).Annulars.Count
            MAPZoom.SendToBack()
            GaugeArray.BringToFront()
            EnableNavigation(True)

            MAP.Scales(0).MaxValue = MapGauge.Scales(0).MaxValue
            MAP.Scales(0).MinValue = MapGauge.Scales(0).MinValue

            ' MAP's annular count must match MapGauge before the indexed copy, or the indexes
            ' below would not line up.
            SetAnnularsCnt(MAP, MapGauge.Scales(0).Annulars.Count)
            For I = 0 To MapGauge.Scales(0).Annulars.Count - 1
                Bands(I) = MapGauge.Scales(0).Annulars(I).StartValue
                GaugeColors(I) = CType(MapGauge.Scales(0).Annulars(I), Shape).BackColor
                MAP.Scales(0).Annulars(I).StartValue = Bands(I)
                MAP.Scales(0).Annulars(I).StopValue = MapGauge.Scales(0).Annulars(I).StopValue
                CType(MAP.Scales(0).Annulars(I), Shape).BackColor = GaugeColors(I)
            Next
            MAP.Scales(0).Needles(0).Value = MapGauge.Scales(0).Needles(0).Value

            ' RangeCnt is one more than the band count, because it holds every band start plus the
            ' top stop. Values are stored times 10. For example, bands starting at 10, 20 and 30
            ' with a top of 40 give RangeData 100, 200, 300, 400 and RangeCnt 4.
            Dim Gauge As DisplayCfgData = GetGauge("MAP", 10)
            With EDM.Limits(Gauge.limit_idx)
                .RangeCnt = AnnularsCnt + 1
                For I = 0 To AnnularsCnt - 1
                    .RangeData(I) = MAP.Scales(0).Annulars(I).StartValue * 10
                    ' Each colour is stored as a byte colour number from ColorNoLookup, so a
                    ' lookup result above 255 would make CByte throw.
                    Gauge.colors(I) = CByte(ColorNoLookup(CType(MAP.Scales(0).Annulars(I), Shape).BackColor))
                Next
                .RangeData(AnnularsCnt) = MAP.Scales(0).Annulars(AnnularsCnt - 1).StopValue * 10
            End With
            ' Copies the ticks that AdjustAGaugeTics computed on MapGauge, so MAP draws the same
            ' divisions.
            MAP.Scales(0).Ticks(0).Delta = MapGauge.Scales(0).Ticks(0).Delta
            MAP.Scales(0).Ticks(1).Delta = MapGauge.Scales(0).Ticks(1).Delta
            MAP.Scales(0).Ticks(0).StartValue = MapGauge.Scales(0).Ticks(0).StartValue
            MAP.Scales(0).Ticks(0).StopValue = MapGauge.Scales(0).Ticks(0).StopValue
            MAP.Scales(0).Ticks(1).StartValue = MapGauge.Scales(0).Ticks(1).StartValue
            MAP.Scales(0).Ticks(1).StopValue = MapGauge.Scales(0).Ticks(1).StopValue

            ' EDM.Limits is written on every unzoom, but the display is marked changed only when
            ' an edit set GaugeChanged.
            If GaugeChanged Then
                EDM.DisplayChanged = True
                Status = "MAP gauge changes accepted"
            End If
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The MAP dial is configured by the same routine as the other dial gauges.
    ''' </summary>
    Private Sub ConfigureMAPGauge(ByVal dcfg As DisplayCfgData, ByVal lmt As LimitData)
        ConfigureAGauge(MAP, dcfg, lmt)
    End Sub

    ''' <summary>
    ''' Loads the MAP gauge defaults into the MAP zoom as btnDefaultRPM_Click does for RPM.
    ''' </summary>
    Private Sub btnMAPDefaults_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnMAPDefaults.Click

        ' The load-and-refresh pair runs twice, so the second load starts from the band count and
        ' scale that the first RefreshMAP left.
        Try
            LoadDialDefaults(10, MapBandCnt, MapMax, MapHiAlarm, MAPBand1, MAPBand2, MAPBand3, MAPBand4, MAPBand5)
            RefreshMAP()
            LoadDialDefaults(10, MapBandCnt, MapMax, MapHiAlarm, MAPBand1, MAPBand2, MAPBand3, MAPBand4, MAPBand5)
            RefreshMAP()
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the scale's major and minor tick spacing from a step count chosen by ScaleUtils, then
    ''' pins the ends of the first and last annulus and both tick sets to the scale ends. data_idx
    ''' 29 uses the RPM gauge type; every other index uses MAP.
    ''' </summary>
    Private Sub AdjustAGaugeTics(ByRef ctl As AGauge, ByRef g As DisplayCfgData)
        If Not Initialized Then Exit Sub

        Dim MinorDivs As Integer
        Dim TickDelta As Double
        Dim Minimum, Maximum As Double
        Dim GaugeRange As Double
        Dim params_changed As Boolean

        Try
            GaugeRange = ctl.Scales(0).MaxValue - ctl.Scales(0).MinValue
            params_changed = False
            Select Case g.data_idx
                Case 29
                    MinorDivs = ScaleUtils.ChooseStepSize(ctl.Scales(0).MaxValue, _
                                    ctl.Scales(0).MinValue, _
                                    ScaleUtils.GAUGE_TYPE.RPM, _
                                    True)
                    If (ScaleUtils.create_integral_limits(ctl.Scales(0).MaxValue, _
                                ctl.Scales(0).MinValue, _
                                g.label, _
                                MinorDivs, _
                                ScaleUtils.GAUGE_TYPE.RPM)) Then
                        params_changed = True
                    End If

                Case Else
                    MinorDivs = ScaleUtils.ChooseStepSize(ctl.Scales(0).MaxValue, _
                                    ctl.Scales(0).MinValue, _
                                    ScaleUtils.GAUGE_TYPE.MAP, _
                                    True)
                    If (ScaleUtils.create_integral_limits(ctl.Scales(0).MaxValue, _
                                ctl.Scales(0).MinValue, _
                                g.label, _
                                MinorDivs, _
                                ScaleUtils.GAUGE_TYPE.MAP)) Then
                        params_changed = True
                    End If
            End Select

            ' The range is read from the scale again after create_integral_limits, which receives
            ' the scale's MaxValue and MinValue.
            GaugeRange = ctl.Scales(0).MaxValue - ctl.Scales(0).MinValue
            ' There is one interval fewer than the step count. For example, a range of 30 with
            ' MinorDivs 7 gives a major spacing of 5.
            TickDelta = GaugeRange / (MinorDivs - 1)
            ctl.Scales(0).Ticks(0).Delta = TickDelta
            ' Sets the minor spacing from the major spacing: 100 gives 50, 25 gives 5, 20 gives 5,
            ' 10 gives 5 and 5 gives 1. The match is exact on Double, so a spacing such as 12.5
            ' falls through to half, 6.25.
            Select Case TickDelta
                Case 100
                    ctl.Scales(0).Ticks(1).Delta = TickDelta / 2
                Case 25
                    ctl.Scales(0).Ticks(1).Delta = TickDelta / 5
                Case 20
                    ctl.Scales(0).Ticks(1).Delta = TickDelta / 4
                Case 10
                    ctl.Scales(0).Ticks(1).Delta = TickDelta / 2
                Case 5
                    ctl.Scales(0).Ticks(1).Delta = TickDelta / 5
                Case Else
                    ctl.Scales(0).Ticks(1).Delta = TickDelta / 2
            End Select


            ' The first annulus starts at the scale minimum and the last one stops at the scale
            ' maximum. This keeps the coloured arc flush with the ticks.
            Minimum = ctl.Scales(0).MinValue
            Maximum = ctl.Scales(0).MaxValue
            ctl.Scales(0).Annulars(0).StartValue = Minimum
            ctl.Scales(0).Annulars(ctl.Scales(0).Annulars.Count - 1).StopValue = Maximum
            ctl.Scales(0).Ticks(0).StartValue = Minimum
            ctl.Scales(0).Ticks(0).StopValue = Maximum
            ctl.Scales(0).Ticks(1).StartValue = Minimum
            ctl.Scales(0).Ticks(1).StopValue = Maximum
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds MapGauge from the controls. It places the top band at the high alarm, keeps the
    ''' lower bands in order, adjusts ticks, then lays the annulars end to end from MAPBand1 up to
    ''' MapMax.
    ''' </summary>
    Private Sub RefreshMAP()
        Dim Gauge As DisplayCfgData
        Dim TotalRange As Double

        Try
            ' The top band always starts at the high alarm, clamped to MapMax. With a band count
            ' of 1 the Else branch still moves MAPBand2.
            If MapHiAlarm.Value > MapMax.Value Then MapHiAlarm.Value = MapMax.Value
            Select Case MapBandCnt.Value
                Case 5
                    MAPBand5.Value = MapHiAlarm.Value
                Case 4
                    MAPBand4.Value = MapHiAlarm.Value
                Case 3
                    MAPBand3.Value = MapHiAlarm.Value
                Case Else
                    MAPBand2.Value = MapHiAlarm.Value
            End Select

            Gauge = GetGauge("MAP", 10)

            TotalRange = MapGauge.Scales(0).MaxValue - MapGauge.Scales(0).MinValue
            ' Only the lower three starts are pushed into order (band 1 ≤ band 2 ≤ band 3). Bands
            ' 4 and 5 are not compared here.
            If MapBandCnt.Value > 2 AndAlso MAPBand2.Value > MAPBand3.Value Then
                MAPBand2.Value = MAPBand3.Value
            End If
            If MAPBand1.Value > MAPBand2.Value Then
                MAPBand1.Value = MAPBand2.Value
            End If
            ' The scale must span MAPBand1 to MapMax before the tick adjustment, which works from
            ' these ends.
            MapGauge.Scales(0).MinValue = MAPBand1.Value
            MapGauge.Scales(0).MaxValue = MapMax.Value

            'This AGauge draw is resource intense but needed so we dont
            'screw up the outer loop MaxValue test in BackAGauge
            AdjustAGaugeTics(MapGauge, Gauge)

            ' Writes back the possibly adjusted scale ends, so the controls agree with what
            ' AdjustAGaugeTics produced.
            MapMax.Value = MapGauge.Scales(0).MaxValue
            MapMin.Value = MapGauge.Scales(0).MinValue
            MAPBand1.Value = MapGauge.Scales(0).MinValue
            SetAnnularsCnt(MapGauge, MapBandCnt.Value)

            MAPBand3.Visible = MapBandCnt.Value > 2
            lblMapBand3.Visible = MapBandCnt.Value > 2
            MAPBand4.Visible = MapBandCnt.Value > 3
            lblMapBand4.Visible = MapBandCnt.Value > 3
            MAPBand5.Visible = MapBandCnt.Value > 4
            lblMapBand5.Visible = MapBandCnt.Value > 4

            ' Only the top visible band is marked as the high limit, and only when a high alarm is
            ' required. The band just below it is unmarked, because it may have been the top
            ' before the count changed.
            Select Case MapBandCnt.Value
                Case 5
                    MAPBand4.HighOrLowLimit = False
                    MAPBand5.HighOrLowLimit = EDM.Gauges(14).HighAlarmReqd
                Case 4
                    MAPBand3.HighOrLowLimit = False
                    MAPBand4.HighOrLowLimit = EDM.Gauges(14).HighAlarmReqd
                Case 3
                    MAPBand2.HighOrLowLimit = False
                    MAPBand3.HighOrLowLimit = EDM.Gauges(14).HighAlarmReqd
                Case Else
                    MAPBand2.HighOrLowLimit = EDM.Gauges(14).HighAlarmReqd
            End Select

            ' Each annulus runs from its band's start to the next band's start, and the last one
            ' runs to MapMax. For example, three bands at 10, 20 and 30 with a maximum of 40 give
            ' 10-20, 20-30 and 30-40.
            CType(MapGauge.Scales(0).Annulars(0), Shape).BackColor = MAPBand1.ColorValue
            MapGauge.Scales(0).Annulars(0).StartValue = MAPBand1.Value
            MapMin.Value = MAPBand1.Value
            MapLoAlarm.Value = MAPBand2.Value

            If MapBandCnt.Value = 1 Then
                MapGauge.Scales(0).Annulars(0).StopValue = MapMax.Value
            Else
                MapGauge.Scales(0).Annulars(0).StopValue = MAPBand2.Value
                CType(MapGauge.Scales(0).Annulars(1), Shape).BackColor = MAPBand2.ColorValue
                MapGauge.Scales(0).Annulars(1).StartValue = MAPBand2.Value
                If MapBandCnt.Value = 2 Then
                    MapGauge.Scales(0).Annulars(1).StopValue = MapMax.Value
                Else
                    MapGauge.Scales(0).Annulars(1).StopValue = MAPBand3.Value
                    CType(MapGauge.Scales(0).Annulars(2), Shape).BackColor = MAPBand3.ColorValue
                    MapGauge.Scales(0).Annulars(2).StartValue = MAPBand3.Value
                    MapGauge.Scales(0).Annulars(2).StopValue = MapMax.Value
                    If MapBandCnt.Value = 3 Then
                        MapGauge.Scales(0).Annulars(2).StopValue = MapMax.Value
                    Else
                        MapGauge.Scales(0).Annulars(2).StopValue = MAPBand4.Value
                        CType(MapGauge.Scales(0).Annulars(3), Shape).BackColor = MAPBand4.ColorValue
                        MapGauge.Scales(0).Annulars(3).StartValue = MAPBand4.Value
                        MapGauge.Scales(0).Annulars(3).StopValue = MapMax.Value
                        If MapBandCnt.Value = 4 Then
                            MapGauge.Scales(0).Annulars(3).StopValue = MapMax.Value
                        Else
                            MapGauge.Scales(0).Annulars(3).StopValue = MAPBand5.Value
                            CType(MapGauge.Scales(0).Annulars(4), Shape).BackColor = MAPBand5.ColorValue
                            MapGauge.Scales(0).Annulars(4).StartValue = MAPBand5.Value
                            MapGauge.Scales(0).Annulars(4).StopValue = MapMax.Value
                        End If
                    End If
                End If
            End If

            ' The scale ends are reapplied last, after the annulars are rebuilt. NeedPreview is
            ' then cleared because the editor now matches the controls.
            MapGauge.Scales(0).MinValue = MAPBand1.Value
            MapGauge.Scales(0).MaxValue = MapMax.Value
            NeedPreview = False
        Catch e As Exception
            DbgOut("PROGRAM ERROR: " & e.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Marks the editor dirty, then snaps the value to a multiple of the control's Increment.
    ''' </summary>
    Private Sub MapMax_ValueChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MapMax.ValueChanged

        GaugeChanged = True
        NeedPreview = True
        MapMax.Value = RoundToStepValue(MapMax.Value, MapMax.Increment)
    End Sub

    Private Sub MapMax_LostFocus(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MapMax.LostFocus

        ' Val reads the leading number of the typed text. A mismatch with Value means the text was
        ' edited without being committed.
        If Val(MapMax.Text) <> MapMax.Value Then
            GaugeChanged = True
            NeedPreview = True
        End If
        MapMax.Value = RoundToStepValue(MapMax.Value, MapMax.Increment)
    End Sub

    Private Sub MapHiAlarm_ValueChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MapHiAlarm.ValueChanged

        GaugeChanged = True
        ' The high alarm may not exceed MapMax, mirroring the clamp in RefreshMAP.
        If MapHiAlarm.Value > MapMax.Value Then MapHiAlarm.Value = MapMax.Value
        NeedPreview = True
        MapHiAlarm.Value = RoundToStepValue(MapHiAlarm.Value, MapHiAlarm.Increment)
    End Sub

    Private Sub MapHiAlarm_LostFocus(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MapHiAlarm.LostFocus

        If Val(MapHiAlarm.Text) <> MapHiAlarm.Value Then
            GaugeChanged = True
            NeedPreview = True
        End If
        MapHiAlarm.Value = RoundToStepValue(MapHiAlarm.Value, MapHiAlarm.Increment)
    End Sub

    Private Sub MapMin_ValueChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MapMin.ValueChanged

        GaugeChanged = True
        NeedPreview = True
        ' The bottom band follows the minimum, and it is set before the value is rounded.
        MAPBand1.Value = MapMin.Value
        MapMin.Value = RoundToStepValue(MapMin.Value, MapMin.Increment)
    End Sub

    Private Sub MapMin_LostFocus(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MapMin.LostFocus

        If Val(MapMin.Text) <> MapMin.Value Then
            GaugeChanged = True
            NeedPreview = True
        End If
        MapMin.Value = RoundToStepValue(MapMin.Value, MapMin.Increment)
    End Sub

    Private Sub MapLoAlarm_ValueChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MapLoAlarm.ValueChanged

        GaugeChanged = True
        NeedPreview = True
        ' The low alarm is the second band's start, so it drives MAPBand2 before rounding.
        MAPBand2.Value = MapLoAlarm.Value
        MapLoAlarm.Value = RoundToStepValue(MapLoAlarm.Value, MapLoAlarm.Increment)
    End Sub

    Private Sub MapLoAlarm_LostFocus(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MapLoAlarm.LostFocus

        If Val(MapLoAlarm.Text) <> MapLoAlarm.Value Then
            GaugeChanged = True
            NeedPreview = True
        End If
        MapLoAlarm.Value = RoundToStepValue(MapLoAlarm.Value, MapLoAlarm.Increment)
    End Sub

#End Region

End Class
