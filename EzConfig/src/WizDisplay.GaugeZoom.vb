' Lets the user open any gauge on this wizard page in a zoomed detail editor and change its color
' bands, alarm limits and scale range. Gauge_DoubleClick finds the gauge's display configuration
' from the low five bits of its Tag, prepares the band, alarm and range controls, copies the
' gauge's bands and ticks into the editor gauge, and turns off wizard navigation. Cancel brings
' the piston or turbine array back to the front and turns navigation on again. NeedPreview
' switches between the preview and unzoom buttons and depends on m_DetailLimitIdx, which the
' double-click handler sets just before it sets NeedPreview. The other helpers rebuild band lists,
' pin alarm colors and bands, and show or hide array gauges and the fuel quantity label.
Imports WizardPanel
Imports GMS.Instruments.LGauge
Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

    ''' <summary>
    ''' Casts the parent to the wizard form and sets Next, Prev and Finish together, so the parent
    ''' must be an EzConfig.Wizard or the cast throws. The editor calls this with False when it
    ''' opens and with True on cancel, so the user cannot leave the page while a gauge is being
    ''' edited.
    ''' </summary>
    Private Sub EnableNavigation(ByVal flag As Boolean)
        Dim w2 As Wizard
        w2 = CType(Me.Parent, EzConfig.Wizard)
        With w2
            .btnNext.Enabled = flag
            .btnPrev.Enabled = flag
            .btnFinish.Enabled = flag
        End With
    End Sub

    ''' <summary>
    ''' One handler serves the general, RPM and MAP cancel buttons. It only brings the array for the
    ''' current engine type back over the detail panel; nothing in the editor gauge is copied back,
    ''' and the Status text says so.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, btnRPMCancel.Click, btnMAPCancel.Click
        If Globals.EDM.Cfg.Turbine_EDM Then
            Me.TurbineArray.BringToFront()
        Else
            Me.GaugeArray.BringToFront()
        End If

        EnableNavigation(True)
        Status = "Gauge changes not saved"
    End Sub

    'Each time screen is available, last gauge is available by default.
    'When the gauge is clicked, that gauge is ACTIVE and limits on that gauge are set.

    'Gauges on with change from On to Off, Lowest priority gauge is toggled off
    'Gauges turn off with change of type, Remaining gauges will be unzoomed/toggled off if no item will fit.

    Private Property NeedPreview() As Boolean
        Get
            Return m_NeedPreview
        End Get
        Set(ByVal Value As Boolean)
            ' When the gauge in the editor cannot be changed, the setter ignores Value and
            ' m_NeedPreview keeps its old value. It only hides one preview button: a limit index
            ' of 14 hides btnPreviewMAP, 19 hides btnPreviewRPM, and any other index hides
            ' btnPreview.
            If Not Globals.OKtoChange(m_DetailLimitIdx) Then
                Select Case Me.m_DetailLimitIdx
                    Case 14
                        Me.btnPreviewMAP.Visible = False
                    Case 19
                        Me.btnPreviewRPM.Visible = False
                    Case Else
                        Me.btnPreview.Visible = False
                End Select
            Else
                ' Otherwise preview and unzoom are exclusive on all three panels: True shows the
                ' three preview buttons and hides the three unzoom buttons, and False does the
                ' reverse, which is the state a newly opened editor is left in.
                m_NeedPreview = Value
                Me.RPMUnzoom.Visible = Not Value
                Me.MapUnzoom.Visible = Not Value
                Me.Unzoom.Visible = Not Value

                Me.btnPreview.Visible = Value
                Me.btnPreviewMAP.Visible = Value
                Me.btnPreviewRPM.Visible = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Moves the boundary between the first two bands of a fuel level gauge to the configured
    ''' low-level alarm. Left-tank data indexes use LowLVLLAlarm and right-tank ones use
    ''' LowLVLRAlarm. Gauges with other data indexes are not changed.
    ''' </summary>
    Private Sub EnforceLowTankAlarm(ByRef ctl As GMS.Instruments.LGauge.LGauge)
        Dim High As Double
        Dim Low As Double
        Dim CalcFCT As Integer
        Dim GPGGauge As Gauge

        GPGGauge = Globals.EDM.GetGauge(CType(ctl.Tag And 31, Byte))

        ' The stored alarm is divided by 10 when FuelUnitsIndex is 0 and used as stored otherwise,
        ' so a stored 50 becomes 5.0 at index 0 and stays 50 at any other index.
        CalcFCT = CInt(IIf(Globals.EDM.FuelUnitsIndex = 0, 10, 1))

        Low = CDbl(Globals.EDM.Cfg.LowLVLLAlarm) / CalcFCT
        High = CDbl(Globals.EDM.Cfg.LowLVLRAlarm) / CalcFCT
        'Temporary!
        Try
            ' Only gauges with at least two bands are adjusted. The stop of band 0 and the start
            ' of band 1 get the same value, so the two bands stay contiguous. An exception is
            ' logged through DbgOut and not raised.
            If ctl.Scales(0).Bands.Count > 1 Then
                Select Case GPGGauge.DataIndex
                    Case EngArg.LVLL, EngArg.LVLL_AUX
                        ctl.Scales(0).Bands(0).StopValue = Low
                        ctl.Scales(0).Bands(1).StartValue = Low
                    Case EngArg.LVLR, EngArg.LVLR_AUX
                        ctl.Scales(0).Bands(0).StopValue = High
                        ctl.Scales(0).Bands(1).StartValue = High
                End Select
            End If

        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the five editor colors to debug output, so GaugeColors must hold at least five
    ''' entries.
    ''' </summary>
    Private Sub DumpColors()

        Dim i As Integer
        For i = 0 To 4
            Globals.DbgOut("Color " & CStr(i) & ": " & GaugeColors(i).ToString)
        Next
    End Sub
    ''' <summary>
    ''' Writes the five color codes of configuration g after mapping each one through ColorLookup.
    ''' </summary>
    Private Sub DumpColors(ByRef g As DisplayCfgData)
        Dim i As Integer
        For i = 0 To 4
            Globals.DbgOut("Color " & CStr(i) & ": " & Globals.ColorLookup(g.colors(i)).ToString)
        Next
    End Sub
    ''' <summary>
    ''' Pins the alarm bands and their colors for the gauge being edited. The low alarm makes band 0
    ''' red. The high alarm goes to the last band that BandCnt selects, which turns red and takes
    ''' its value from HighAlarm.
    ''' </summary>
    Private Sub LockAlarmColors(ByRef g As DisplayCfgData, ByVal NeedHighLimit As Boolean, ByVal NeedLowLimit As Boolean)
        Dim minOverride As Boolean
        minOverride = False

        ' minOverride is set only on a primary configuration whose data index is a primary value.
        ' It then disables BandCnt and flags Bands 2 to 5 as limit bands.
        If Globals.EDM.Cfg.IsPrimary Then
            If Globals.PrimaryValue(g.data_idx) Then minOverride = True
        End If
        If NeedLowLimit Then Me.GaugeColors(0) = Color.Red
        'ShowHide Band1
        Me.BandCnt.Enabled = Not minOverride
        ' Bands 2 to 5 are reset to minOverride before a high band is chosen, so flags left by a
        ' previously edited gauge are cleared.
        Me.Band1.HighOrLowLimit = NeedLowLimit
        Me.Band5.HighOrLowLimit = minOverride
        Me.Band4.HighOrLowLimit = minOverride
        Me.Band3.HighOrLowLimit = minOverride
        Me.Band2.HighOrLowLimit = minOverride

        If NeedHighLimit Then
            ' Band count 3 gives Band3 the HighAlarm value and makes color 2 red, and color 1 lime
            ' when a low limit is also needed. Count 2 makes color 1 red and color 0 lime,
            ' replacing the red set above for a low limit. Any other count assigns no high band.
            Select Case Me.BandCnt.Value
                Case 5
                    ' Inside this branch NeedHighLimit is True, so the IIf gives True whether or
                    ' not minOverride is set.
                    Me.Band5.HighOrLowLimit = CBool(IIf(minOverride, True, NeedHighLimit))
                    Me.Band5.Value = Me.HighAlarm.Value


                    Me.GaugeColors(4) = Color.Red
                Case 4
                    Me.Band4.HighOrLowLimit = CBool(IIf(minOverride, True, NeedHighLimit))
                    Me.Band4.Value = Me.HighAlarm.Value

                    Me.GaugeColors(3) = Color.Red
                Case 3
                    Me.Band3.HighOrLowLimit = CBool(IIf(minOverride, True, NeedHighLimit))
                    Me.Band3.Value = Me.HighAlarm.Value

                    Me.GaugeColors(2) = Color.Red
                    If NeedLowLimit Then Me.GaugeColors(1) = Color.Lime
                Case 2
                    Me.Band2.HighOrLowLimit = CBool(IIf(minOverride, True, NeedHighLimit))
                    Me.Band2.Value = Me.HighAlarm.Value

                    Me.GaugeColors(1) = Color.Red
                    Me.GaugeColors(0) = Color.Lime
            End Select
        End If
        ' Gauge_DoubleClick sets HighAlarm.Enabled and LowAlarm.Enabled again from OKtoChange
        ' after calling this method, so that later value is the one the editor keeps.
        If Globals.HighLimitPrimary(g.data_idx) Then
            Me.HighAlarm.Enabled = False
        Else
            Me.HighAlarm.Enabled = True
        End If

        If Globals.LowLimitPrimary(g.data_idx) Then
            Me.LowAlarm.Enabled = False
        Else
            Me.LowAlarm.Enabled = True
        End If
    End Sub
    Private Sub AddLowLimit()

    End Sub
    Private Sub AddHighLimit()

    End Sub

    ''' <summary>
    ''' Replaces every band of scale 0 with cnt new bands. Each new band takes the inner and outer
    ''' radius of the old first band, or 0.7 and 0.9 if there was no band. The old start and stop
    ''' values and colors are lost. For example, a gauge with radii 0.75 and 0.95 and cnt 3 ends
    ''' with three bands, each at 0.75 and 0.95.
    ''' </summary>
    Private Sub SetBandCnt(ByRef ctl As GMS.Instruments.LGauge.LGauge, ByVal cnt As Integer)
        Dim i As Integer
        Dim DefaultInnerDelta As Single = CSng(0)
        Dim DefaultOuterDelta As Single
        'Grab Default for inner delta
        If ctl.Scales(0).Bands.Count > 0 Then
            DefaultInnerDelta = ctl.Scales(0).Bands(0).Inner
            DefaultOuterDelta = ctl.Scales(0).Bands(0).Outer
        Else
            DefaultInnerDelta = 0.7
            DefaultOuterDelta = 0.9
        End If

        ' The radii are read above, before RemoveAll clears the band they come from.
        ctl.Scales(0).Bands.RemoveAll()
        For i = 0 To cnt - 1
            ctl.Scales(0).Bands.Add(New GMS.Instruments.LGauge.Band)
            ctl.Scales(0).Bands(i).Inner = DefaultInnerDelta
            ctl.Scales(0).Bands(i).Outer = DefaultOuterDelta
        Next
    End Sub


    ''' <summary>
    ''' Double-click handler for every piston gauge, turbine gauge and both scales. It fills the
    ''' detail editor from the clicked gauge and its configuration, shows the editor, and turns
    ''' navigation off. Errors inside the main Try are logged, and the steps after it still run.
    ''' </summary>
    Private Sub Gauge_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gauge1.DoubleClick, Gauge0.DoubleClick, Gauge2.DoubleClick, Gauge3.DoubleClick, Gauge4.DoubleClick, Gauge5.DoubleClick, Gauge6.DoubleClick, Gauge7.DoubleClick, Gauge8.DoubleClick, TG00.DoubleClick, TG01.DoubleClick, TG02.DoubleClick, TG03.DoubleClick, TG04.DoubleClick, TG05.DoubleClick, TG06.DoubleClick, TG07.DoubleClick, TG08.DoubleClick, TG09.DoubleClick, TG10.DoubleClick, TG11.DoubleClick, EGTScale.DoubleClick, CHTScale.DoubleClick

        Dim ctl As GMS.Instruments.LGauge.LGauge

        ctl = CType(sender, GMS.Instruments.LGauge.LGauge)

        Dim i As Integer
        Dim dc As DisplayCfgData = Nothing

        Dim DecPlaces As Integer
        Dim Limit As Integer
        Dim bNeedHighLimit As Boolean
        Dim bNeedLowLimit As Boolean
        Dim Inc As Double
        Dim l As LimitData

        Try
            ' Gets the configuration from the low five bits of the Tag (0 to 31). The data index
            ' decides which limits are required, and the limit index gives the step size.
            dc = Globals.EDM.GetGauge(CType(ctl.Tag And 31, Byte)).DispCfg
            bNeedHighLimit = Globals.HighLimitRequired(dc.data_idx)
            bNeedLowLimit = Globals.LowLimitRequired(dc.data_idx)

            Inc = Globals.GetLimitStep(dc.limit_idx)

            ' Only bit 0 of dp_loc sets the decimal places, so there are 0 or 1. Bit 2 is read
            ' further down to choose amps charge or load.
            DecPlaces = dc.dp_loc And 1
            Limit = dc.limit_idx


            ' The minimum band count is 1, plus one for each required limit, so a gauge needing
            ' both limits needs 3. A clicked gauge with fewer bands is rebuilt at that count,
            ' which discards its band values on the live array gauge.
            Me.BandCnt.Minimum = 1
            If bNeedHighLimit Then Me.BandCnt.Minimum += 1
            If bNeedLowLimit Then Me.BandCnt.Minimum += 1
            Do While Me.BandCnt.Minimum > ctl.Scales(0).Bands.Count
                Me.SetBandCnt(ctl, CInt(Me.BandCnt.Minimum))
            Loop

            ' In turbine mode the amps, volts and OAT limit indexes are mapped to the piston ones
            ' for the OKtoChange check and the tick test below. ITT, and TIT2 on a piston engine,
            ' divide the step by 10 when units_idx is 0, so a step of 10 becomes 1. The range
            ' lookups and the final OKtoChange check use the unmapped dc.limit_idx.
            If Globals.TurbineMode Then
                Select Case Limit
                    Case MFD_MAP_IDX.TURB_ITT
                        Inc = Inc / IIf(Globals.EDM.Cfg.units_idx > 0, 1, 10)
                    Case MFD_MAP_IDX.TURB_AMP1, MFD_MAP_IDX.TURB_AMP2
                        Limit = MFD_MAP_IDX.AMP
                    Case MFD_MAP_IDX.TURB_VOLT1, MFD_MAP_IDX.TURB_VOLT2
                        Limit = MFD_MAP_IDX.BVOLT
                    Case MFD_MAP_IDX.TURB_OAT
                        Limit = MFD_MAP_IDX.OAT
                End Select
            ElseIf dc.limit_idx = MFD_MAP_IDX.TIT2 Then '  Piston
                Inc = Inc / IIf(Globals.EDM.Cfg.units_idx > 0, 1, 10)
            End If

            'Setup step 
            Me.btnGaugeDefaults.Visible = True
            Me.Unzoom.Visible = True
            ' On a primary configuration, a gauge that cannot be changed shows a message and hides
            ' the defaults and unzoom buttons, but the editor still opens.
            If Globals.EDM.Cfg.IsPrimary Then
                If Not Globals.OKtoChange(Limit) Then
                    MessageBox.Show(CANNOT_MODIFY)
                    Me.btnGaugeDefaults.Visible = False
                    Me.Unzoom.Visible = False
                End If
            End If

            ' InitDetail stays True while the controls are filled. It is cleared after the Try
            ' block, even if that block fails, before SetBands runs.
            Me.InitDetail = True
            'Set units before band values in limit ctls
            Me.OATPanel.Visible = False
            Me.AmpsPanel.Visible = False
            Me.VoltsPanel.Visible = False
            Me.lblTITDetail.Visible = False

            'Preload the configuration screen for certain gauges from Display Config
            'If these screens can not be configured, then the click event will not work.
            'Noncurrent preview
            If Not Globals.TurbineMode Then
                Select Case Limit
                    Case MFD_MAP_IDX.AMP
                        Me.AmpsPanel.Visible = True
                        ' Bit 2 of dp_loc selects charge when set and load when clear.
                        If (dc.dp_loc And 4) <> 0 Then
                            Me.AmpsCharge.Checked = True
                        Else
                            Me.AmpsLoad.Checked = True
                        End If
                    Case MFD_MAP_IDX.OAT
                        Me.OATPanel.Visible = True
                        If Globals.EDM.Cfg.OAT_Is_F Then
                            Me.rbOAT_In_F.Checked = True
                        Else
                            Me.rbOAT_In_C.Checked = True
                        End If
                    Case MFD_MAP_IDX.BVOLT
                        Try
                            ' If the limits cannot be read, both voltage radio buttons are left as
                            ' they were, but the volts panel is still shown.
                            l = Globals.EDM.Limits(dc.limit_idx)
                            If l(0) > 160 Then ' Assume 24 volt
                                Me.rb24Volt.Checked = True
                            Else
                                Me.rb12Volt.Checked = True
                            End If
                        Catch ex As Exception

                        End Try
                        Me.VoltsPanel.Visible = True
                    Case MFD_MAP_IDX.TIT1
                        Me.lblTITDetail.Visible = Globals.EDM.Cfg.TIT1_Enable
                    Case MFD_MAP_IDX.MAP_T1, MFD_MAP_IDX.MAP_T2 'MAP Gauge adjust
                        ' The later FullFeatures assignment sets GaugeMin.Enabled and
                        ' GaugeMax.Enabled again, so that value decides for MAP gauges as well.
                        Me.GaugeMin.Enabled = False
                        Me.GaugeMax.Enabled = False
                        Exit Select
                    Case Else

                End Select
            End If

            'Point to new data after setting up special attributes for certain gauges

            Me.lblUnits.Text = ctl.Text


            'Setup Band ctls
            Me.Band1.Increment = Inc
            Me.Band2.Increment = Inc
            Me.Band3.Increment = Inc
            Me.Band4.Increment = Inc
            Me.Band5.Increment = Inc

            Me.Band1.DecPlaces = CByte(DecPlaces)
            Me.Band2.DecPlaces = CByte(DecPlaces)
            Me.Band3.DecPlaces = CByte(DecPlaces)
            Me.Band4.DecPlaces = CByte(DecPlaces)
            Me.Band5.DecPlaces = CByte(DecPlaces)

            ' Navigation stays off until a cancel button turns it back on.
            EnableNavigation(False)

            Me.GaugeDetail.BringToFront()
            Me.GaugeDetail.Visible = True

            ' Copying the Tag makes the editor gauge resolve to the same configuration entry, and
            ' LastCtlUsed keeps the array gauge that was clicked.
            Me.Gauge.Tag = ctl.Tag

            Me.Gauge.Captions(0).Text = ctl.Captions(0).Text
            Me.LastCtlUsed = ctl
            'Set Count
            SetBandCnt(Gauge, ctl.Scales(0).Bands.Count)
            ' The editor gauge gets the same number of bands as the clicked gauge, and BandCnt
            ' shows that number, raised to its minimum if the number is lower.
            Me.BandCnt.Value = CDec(IIf(Me.Gauge.Scales(0).Bands.Count < Me.BandCnt.Minimum, Me.BandCnt.Minimum, Me.Gauge.Scales(0).Bands.Count))

            For i = 0 To ctl.Scales(0).Bands.Count - 1
                Me.Bands(i) = ctl.Scales(0).Bands(i).StartValue
                Me.GaugeColors(i) = ctl.Scales(0).Bands(i).BackColor
            Next
            Me.lblHighAlarm.Visible = bNeedHighLimit
            Me.HighAlarm.Visible = bNeedHighLimit
            Me.HighAlarm.Increment = CDec(Inc)
            Me.HighAlarm.DecimalPlaces = DecPlaces

            Me.lblLowAlarm.Visible = bNeedLowLimit
            Me.LowAlarm.Visible = bNeedLowLimit
            Me.LowAlarm.Increment = CDec(Inc)
            Me.LowAlarm.DecimalPlaces = DecPlaces

            'To lock color to which value
            LockAlarmColors(dc, bNeedHighLimit, bNeedLowLimit)

            ' The range comes from the unmapped dc.limit_idx. Min and max share the same full
            ' span, so either can be set anywhere within it, and all five band controls get that
            ' span too.
            Me.GaugeMax.Maximum = CDec(Globals.MaximumValue(CType(dc.limit_idx, MFD_MAP_IDX)))
            Me.GaugeMin.Minimum = CDec(Globals.MinimumValue(CType(dc.limit_idx, MFD_MAP_IDX)))
            Me.GaugeMax.Minimum = CDec(Me.GaugeMin.Minimum)
            Me.GaugeMin.Maximum = CDec(Me.GaugeMax.Maximum)
            Me.GaugeMin.DecimalPlaces = DecPlaces
            Me.GaugeMax.DecimalPlaces = DecPlaces

            Me.Band1.Minimum = CDbl(Me.GaugeMin.Minimum)
            Me.Band1.Maximum = CDbl(Me.GaugeMax.Maximum)
            Me.Band2.Minimum = CDbl(Me.GaugeMin.Minimum)
            Me.Band2.Maximum = CDbl(Me.GaugeMax.Maximum)
            Me.Band3.Minimum = CDbl(Me.GaugeMin.Minimum)
            Me.Band3.Maximum = CDbl(Me.GaugeMax.Maximum)
            Me.Band4.Minimum = CDbl(Me.GaugeMin.Minimum)
            Me.Band4.Maximum = CDbl(Me.GaugeMax.Maximum)
            Me.Band5.Minimum = CDbl(Me.GaugeMin.Minimum)
            Me.Band5.Maximum = CDbl(Me.GaugeMax.Maximum)

            Me.Gauge.Scales(0).MaxValue = ctl.Scales(0).MaxValue
            Me.Gauge.Scales(0).MinValue = ctl.Scales(0).MinValue

            Me.GaugeMax.Value = CDec(ctl.Scales(0).MaxValue)
            Me.GaugeMin.Value = CDec(ctl.Scales(0).MinValue)

            If Me.VoltsPanel.Visible Then
                Me.GaugeMax.Increment = 1
                Me.GaugeMin.Increment = 1
            Else
                Me.GaugeMax.Increment = CDec(Inc)
                Me.GaugeMin.Increment = CDec(Inc)
            End If
            Me.GaugeMax.DecimalPlaces = DecPlaces
            Me.GaugeMin.DecimalPlaces = DecPlaces


            Me.Band1.ColorValue = Me.GaugeColors(0)
            Me.Band1.Value = ctl.Scales(0).Bands(0).StartValue

            ' Each band after the first has its start clamped to GaugeMax.Maximum, and the clamped
            ' value is written back into the live gauge. LowAlarm takes the start of band 1, and
            ' HighAlarm the start of the last band: with four bands, LowAlarm is band 1's start
            ' and HighAlarm band 3's.
            If ctl.Scales(0).Bands.Count > 1 Then
                Me.Band2.ColorValue = Me.GaugeColors(1)
                If ctl.Scales(0).Bands(1).StartValue > CDbl(Me.GaugeMax.Maximum) Then ctl.Scales(0).Bands(1).StartValue = CDbl(Me.GaugeMax.Maximum)
                Me.Band2.Value = ctl.Scales(0).Bands(1).StartValue
                'Override for high and low limit values
                Me.HighAlarm.Value = CDec(ctl.Scales(0).Bands(1).StartValue)
                Me.LowAlarm.Value = CDec(ctl.Scales(0).Bands(1).StartValue)
            End If
            If ctl.Scales(0).Bands.Count > 2 Then
                Me.Band3.ColorValue = Me.GaugeColors(2)
                If ctl.Scales(0).Bands(2).StartValue > CDbl(Me.GaugeMax.Maximum) Then ctl.Scales(0).Bands(2).StartValue = CDbl(Me.GaugeMax.Maximum)
                Me.Band3.Value = ctl.Scales(0).Bands(2).StartValue
                'Override for high and low limit values
                Me.HighAlarm.Value = CDec(ctl.Scales(0).Bands(2).StartValue)
            End If

            If ctl.Scales(0).Bands.Count > 3 Then
                Me.Band4.ColorValue = Me.GaugeColors(3)
                If ctl.Scales(0).Bands(3).StartValue > CDbl(Me.GaugeMax.Maximum) Then ctl.Scales(0).Bands(3).StartValue = CDbl(Me.GaugeMax.Maximum)
                Me.Band4.Value = ctl.Scales(0).Bands(3).StartValue
                'Override for high and low limit values
                Me.HighAlarm.Value = CDec(ctl.Scales(0).Bands(3).StartValue)
            End If
            If ctl.Scales(0).Bands.Count > 4 Then
                Me.Band5.ColorValue = Me.GaugeColors(4)
                If ctl.Scales(0).Bands(4).StartValue > CDbl(Me.GaugeMax.Maximum) Then ctl.Scales(0).Bands(4).StartValue = CDbl(Me.GaugeMax.Maximum)
                Me.Band5.Value = ctl.Scales(0).Bands(4).StartValue
                'Override for high and low limit values
                Me.HighAlarm.Value = CDec(ctl.Scales(0).Bands(4).StartValue)
            End If

            ' Copies band starts, stops and colors into the editor gauge. Band1 is then reset to
            ' the scale minimum, because the first band starts at the gauge minimum.
            For i = 0 To ctl.Scales(0).Bands.Count - 1
                Me.Gauge.Scales(0).Bands(i).StartValue = ctl.Scales(0).Bands(i).StartValue
                Me.Gauge.Scales(0).Bands(i).StopValue = ctl.Scales(0).Bands(i).StopValue
                Me.Gauge.Scales(0).Bands(i).BackColor = ctl.Scales(0).Bands(i).BackColor
            Next
            Me.Band1.Value = ctl.Scales(0).MinValue

            ' Ticks are copied by index, so the editor gauge needs at least as many ticks as the
            ' clicked gauge. TIT1 uses a fixed label position of 0.4.
            For i = 0 To ctl.Scales(0).Ticks.Count - 1
                Me.Gauge.Scales(0).Ticks(i).StartValue = ctl.Scales(0).Ticks(i).StartValue
                Me.Gauge.Scales(0).Ticks(i).StopValue = ctl.Scales(0).Ticks(i).StopValue
                Me.Gauge.Scales(0).Ticks(i).Delta = ctl.Scales(0).Ticks(i).Delta
                Me.Gauge.Scales(0).Ticks(i).Inner = ctl.Scales(0).Ticks(i).Inner
                Me.Gauge.Scales(0).Ticks(i).Outer = ctl.Scales(0).Ticks(i).Outer
                If Limit = MFD_MAP_IDX.TIT1 Then
                    Me.Gauge.Scales(0).Ticks(i).LabelPosition = 0.4
                Else
                    Me.Gauge.Scales(0).Ticks(i).LabelPosition = ctl.Scales(0).Ticks(i).LabelPosition
                End If
                Me.Gauge.Scales(0).Ticks(i).LabelVisible = ctl.Scales(0).Ticks(i).LabelVisible
            Next

            ' A second pass copies the band limits again, this time with the inner and outer
            ' radii.
            For i = 0 To ctl.Scales(0).Bands.Count - 1
                Me.Gauge.Scales(0).Bands(i).StartValue = ctl.Scales(0).Bands(i).StartValue
                Me.Gauge.Scales(0).Bands(i).StopValue = ctl.Scales(0).Bands(i).StopValue
                Me.Gauge.Scales(0).Bands(i).Inner = ctl.Scales(0).Bands(i).Inner
                Me.Gauge.Scales(0).Bands(i).Outer = ctl.Scales(0).Bands(i).Outer
            Next
            ' Clearing GaugeChanged makes sure that loading the editor does not count as a user
            ' edit.
            Me.GaugeChanged = False
            If Not Globals.TurbineMode Then
                Select Case Limit
                    Case Else

                End Select
            End If
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
        Me.InitDetail = False
        'Sync Band controls to min and max values of gauge
        SetBands(Me.Gauge)
        Try
            ' FullFeatures is recomputed from the unmapped limit index and replaces the enabled
            ' states set earlier. If dc is still Nothing, the exception is swallowed and
            ' m_DetailLimitIdx keeps the previous gauge's index.
            Dim FullFeatures As Boolean = Globals.OKtoChange(dc.limit_idx)
            Me.Gauge.Enabled = FullFeatures
            Me.gbGaugeBands.Enabled = FullFeatures
            Me.GaugeMax.Enabled = FullFeatures
            Me.HighAlarm.Enabled = FullFeatures
            Me.LowAlarm.Enabled = FullFeatures
            Me.GaugeMin.Enabled = FullFeatures
            Me.m_DetailLimitIdx = dc.limit_idx
        Catch ex As Exception

        End Try
        ' Set last, after m_DetailLimitIdx is updated, so the setter checks the gauge now in the
        ' editor.
        Me.NeedPreview = False

    End Sub

    ''' <summary>
    ''' Shows either the gauge with its value label or the placeholder panel, never both, and brings
    ''' the visible one to the front. A Nothing configuration always shows the panel, and any
    ''' exception leaves the visibility partly applied.
    ''' </summary>
    Private Sub HideNoGauge(ByRef g As DisplayCfgData, ByRef Value As System.Windows.Forms.Label, ByRef Ctl As GMS.Instruments.LGauge.LGauge, ByRef Pnl As System.Windows.Forms.Panel)
        Try
            If g IsNot Nothing Then
                Ctl.Visible = Me.GaugeVisible(g)
                Value.Visible = Ctl.Visible
                Pnl.Visible = Not Ctl.Visible
            Else
                Ctl.Visible = False
                Value.Visible = False
                Pnl.Visible = True
            End If
            If Ctl.Visible Then
                Ctl.BringToFront()
                Value.BringToFront()
            Else
                Pnl.BringToFront()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the fuel quantity label only if gauge slots 7 and 8 both hold tank level data and at
    ''' least one level input is enabled. A slot whose lookup throws is skipped and does not change
    ''' vis.
    ''' </summary>
    Private Sub UpdateFQtyLabel()
        Dim vis As Boolean
        Dim dc As DisplayCfgData
        vis = True
        Dim i As Integer
        For i = 7 To 8
            Try
                dc = Globals.EDM.GetGauge(CType(i, Byte)).DispCfg
                Select Case dc.data_idx
                    Case EngArg.LVLL, EngArg.LVLL_AUX
                    Case EngArg.LVLR, EngArg.LVLR_AUX

                    Case Else
                        vis = False
                End Select
                If Not Globals.EDM.Cfg.LVLL_Enable And Not Globals.EDM.Cfg.LVLR_Enable And Not Globals.EDM.Cfg.LVLL_Aux_Enable And Not Globals.EDM.Cfg.LVLR_Aux_Enable Then
                    vis = False
                End If
            Catch ex As Exception

            End Try
        Next

        Me.lblFuelQty.Visible = vis
    End Sub


End Class
