' Handles the display wizard's gauge layout and the editing of gauge limits. Clicking an empty
' slot panel or a gauge while a name is selected in the piston or turbine list places that gauge
' there. Any name it replaces goes back to its list, and the gauge's data channel is enabled in
' the EDM configuration. A zoomed gauge is edited through the GaugeMin, LowAlarm, HighAlarm and
' GaugeMax spin boxes, whose ValueChanged handlers keep them in order and share the m_LoadingData
' flag so their cross-updates do not cascade. RefreshGauge applies those values to the preview
' gauge, and Unzoom_Click writes its bands back into the EDM limit table and the gauge that was
' zoomed.
Imports gms.Instruments.LGauge
Imports gms.Instruments.AGauge
Imports WizardPanel
Imports gms.Instruments

Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

    ''' <summary>
    ''' Fills empty slot 0 to 8, taken from the clicked panel's Tag, with the name selected in the
    ''' piston list, or in the turbine list in turbine mode. It stops if PrimaryValue holds for the
    ''' slot's current data index or if OkToModifyTank refuses. Otherwise it captions, configures
    ''' and reveals the gauge.
    ''' </summary>
    Private Sub NoGauge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoGauge6.Click, NoGauge7.Click, NoGauge8.Click, NoGauge0.Click, NoGauge1.Click, NoGauge2.Click, NoGauge3.Click, NoGauge4.Click, NoGauge5.Click
        Try
            ' A selection in either list is enough to continue; TurbineMode decides later which
            ' list supplies the title.
            If (lbGauges.SelectedItem Is Nothing And lbTGauges.SelectedItem Is Nothing) Then Exit Sub
            If (Not Initialized) Then Exit Sub
            Dim gau As GMS.Instruments.LGauge.LGauge
            Dim g As DisplayCfgData
            Dim tnum As Integer
            Dim idx As Integer
            Dim pl As Panel = CType(sender, Panel)
            Dim indx As Integer = CInt(pl.Tag)
            tnum = CInt(pl.Tag)
            ' A Tag outside 0 to 8 leaves the handler before anything is changed.
            Select Case tnum
                Case 0 : gau = Gauge0
                Case 1 : gau = Gauge1
                Case 2 : gau = Gauge2
                Case 3 : gau = Gauge3
                Case 4 : gau = Gauge4
                Case 5 : gau = Gauge5
                Case 6 : gau = Gauge6
                Case 7 : gau = Gauge7
                Case 8 : gau = Gauge8
                Case Else : Exit Sub
            End Select
            ' IIf evaluates both selections, so the inactive list's item is read but discarded.
            Dim title As String = CStr(IIf(TurbineMode(), lbTGauges.SelectedItem, lbGauges.SelectedItem))
            ' Contents for which PrimaryValue is true cannot be replaced; the user gets the
            ' CANNOT_MODIFY message instead.
            If (PrimaryValue(EDM.GetGauge(CByte(pl.Tag)).DataIndex)) Then
                System.Windows.Forms.MessageBox.Show(CANNOT_MODIFY, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Exit Sub

            End If

            ' Looks up the configuration for the chosen name at this slot's position;
            ' OkToModifyTank then checks that new configuration.
            g = GetGauge(title, CType(gau.Tag, Byte))
            If Not OkToModifyTank(gau, title, g) Then Exit Sub

            gau.Captions(0).Text = title
            RemoveGaugeFromList(title)
            ' The scale and bands come from the EDM limit entry that the configuration points to,
            ' and EnableChannel turns on its data index in the EDM.
            ConfigureGauge(gau, g, EDM.Limits(g.limit_idx))
            EDM.EnableChannel(g.data_idx)
            Select Case tnum
                Case 0 : HideNoGauge(g, Value0, Gauge0, NoGauge0)
                Case 1 : HideNoGauge(g, Value1, Gauge1, NoGauge1)
                Case 2 : HideNoGauge(g, Value2, Gauge2, NoGauge2)
                Case 3 : HideNoGauge(g, Value3, Gauge3, NoGauge3)
                Case 4 : HideNoGauge(g, Value4, Gauge4, NoGauge4)
                Case 5 : HideNoGauge(g, Value5, Gauge5, NoGauge5)
                Case 6 : HideNoGauge(g, Value6, Gauge6, NoGauge6)
                Case 7 : HideNoGauge(g, Value7, Gauge7, NoGauge7)
                Case 8 : HideNoGauge(g, Value8, Gauge8, NoGauge8)
            End Select
            ' lblOAT is visible only while "OAT" is still an item of lbGauges.
            idx = lbGauges.Items.IndexOf("OAT")
            Me.lblOAT.Visible = (idx > -1)
            ' Puts the empty-slot panel beneath the gauge in z-order.
            pl.SendToBack()
            EDM.DisplayChanged = True
        Catch ex As Exception
            ' Errors go only to debug output; the user sees nothing, and steps already done are
            ' not undone.
            DbgOut(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Returns a displaced name to the pick list. In turbine mode the result is True only when the
    ''' name lands at an index other than 0. Otherwise the result is always True, but levels 22 and
    ''' 23 go back through AddLabel only while their left or right level sensor is still enabled.
    ''' </summary>
    Private Function AddGaugeToList(ByVal title As String, ByRef g As DisplayCfgData) As Boolean
        If (TurbineMode()) Then
            If (lbTGauges.Items.Add(title) <> 0) Then Return True
        Else
            Select Case g.data_idx
                Case 22
                    If (Not EDM.Cfg.LVLL_Enable) Then Return True

                Case 23
                    If (Not EDM.Cfg.LVLR_Enable) Then Return True

            End Select
            AddLabel(title)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Shows an error and returns False when a change is refused. From Gauge_Click, g is the
    ''' configuration being displaced; from NoGauge_Click, it is the incoming one. tank_name is
    ''' always the incoming name.
    ''' </summary>
    Private Function OkToModifyTank(ByVal ctl As GMS.Instruments.LGauge.LGauge, ByVal tank_name As String, ByRef g As DisplayCfgData) As Boolean
        If (g.data_idx = 22) Or (g.data_idx = 45) Or (g.data_idx = 23) Or (g.data_idx = 46) Then
            ' Level indices 22, 23, 45 and 46 are locked on a primary installation whose
            ' FullVersion is below 107884.
            If EDM.Cfg.IsPrimary And EDM.FullVersion < 107884 Then
                System.Windows.Forms.MessageBox.Show(CANNOT_MODIFY, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Return False
            End If
        End If

        Select Case tank_name
            Case "MAIN", "AUX", "LFT MAIN", "RHT MAIN", "FORWARD", "AFT", "CENTER"
                ' Tag is compared as an Object, so late binding converts it to a number; a tank
                ' name placed anywhere except positions 7 and 8 is rejected.
                If (ctl.Tag <> 7) And (ctl.Tag <> 8) Then
                    System.Windows.Forms.MessageBox.Show("Fuel tanks must be located in the two lower right gauge positions", "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    Return False
                End If
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Replaces the gauge at a clicked piston position (Gauge0 to Gauge8) or turbine position (TG00
    ''' to TG11) with the selected name. The old name goes back to its list, and the user may be
    ''' offered to disable the channel or fuel sensor behind it. The new configuration is then
    ''' loaded, labelled and configured from the EDM limits.
    ''' </summary>
    Private Sub Gauge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gauge2.Click, Gauge1.Click, Gauge0.Click, Gauge8.Click, Gauge5.Click, Gauge7.Click, Gauge4.Click, Gauge6.Click, Gauge3.Click, TG10.Click, TG09.Click, TG08.Click, TG07.Click, TG11.Click, TG03.Click, TG02.Click, TG06.Click, TG01.Click, TG05.Click, TG00.Click, TG04.Click
        Try
            If (lbGauges.SelectedItem Is Nothing And lbTGauges.SelectedItem Is Nothing) Then Exit Sub
            If (Not Initialized) Then Exit Sub
            Dim ctl As GMS.Instruments.LGauge.LGauge = CType(sender, GMS.Instruments.LGauge.LGauge)
            Dim idx As Integer
            Dim ctl_idx As Integer = CInt(ctl.Tag)
            ' Captures what is displayed now, before the caption is overwritten, so the disable
            ' prompts below know which channel is leaving.
            Dim cur_gauge As DisplayCfgData = GetGauge(ctl.Captions(0).Text, CType(ctl.Tag, Byte))
            Dim title As String = CStr(IIf(TurbineMode(), lbTGauges.SelectedItem, lbGauges.SelectedItem))

            If (PrimaryValue(EDM.GetGauge(CByte(ctl.Tag)).DataIndex)) Then
                System.Windows.Forms.MessageBox.Show(CANNOT_MODIFY, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Exit Sub

            End If
            If Not OkToModifyTank(ctl, title, cur_gauge) Then Exit Sub

            ' The prompts run only when a named gauge is being swapped out; an empty caption means
            ' there is nothing to return or disable.
            If (title.Length > 0) And (ctl.Captions(0).Text.Length > 0) Then
                If AddGaugeToList(ctl.Captions(0).Text, cur_gauge) Then ctl.Captions(0).Text = ""

                ' Positions 7 and 8 hold fuel tanks. Replacing level gauge 22, 45 or 23 there
                ' offers to switch off its sensor. Position 7 clears the left level and alarm,
                ' plus the right ones when AuxTankCount is above zero. Position 8 clears both aux
                ' level flags when there are aux tanks, and the right level and alarm otherwise.
                If (ctl_idx = 7) Or (ctl_idx = 8) Then
                    If ((cur_gauge.data_idx = 22) Or (cur_gauge.data_idx = 45) Or (cur_gauge.data_idx = 23)) Then
                        If (System.Windows.Forms.MessageBox.Show("Would you like to disable " & cur_gauge.label & " fuel level sensor?", "Removing fuel gauges", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Error) = System.Windows.Forms.DialogResult.Yes) Then
                            If (ctl_idx = 7) Then
                                EDM.Cfg.LVLL_Enable = False
                                EDM.Cfg.LVLL_Alarm_Enable = False
                                If (EDM.AuxTankCount > 0) Then
                                    EDM.Cfg.LVLR_Enable = False
                                    EDM.Cfg.LVLR_Alarm_Enable = False
                                End If
                            End If
                            If (ctl_idx = 8) Then
                                If (EDM.AuxTankCount > 0) Then
                                    EDM.Cfg.LVLL_Aux_Enable = False
                                    EDM.Cfg.LVLR_Aux_Enable = False
                                Else
                                    EDM.Cfg.LVLR_Enable = False
                                    EDM.Cfg.LVLR_Alarm_Enable = False
                                End If
                            End If
                        End If
                    End If
                Else
                    ' Indices in the first Case are replaced with no prompt. For the rest, a Yes
                    ' changes a setting only for the eight indices listed; index 18 sets
                    ' FPTransducer to 0 instead of clearing a flag.
                    Select Case cur_gauge.data_idx
                        Case 28, 31, 32, 33, 34, 35, 17, 10, 9

                        Case Else
                            If (System.Windows.Forms.MessageBox.Show("Would you like to disable " & cur_gauge.label & " data channel?", "Removing gauge", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Error) = System.Windows.Forms.DialogResult.Yes) Then
                                Select Case cur_gauge.data_idx
                                    Case 0 : EDM.Cfg.Amp1_Enable = False
                                    Case 1 : EDM.Cfg.Bat1_Enable = False
                                    Case 2 : EDM.Cfg.CDT_Enable = False
                                    Case 18 : EDM.Cfg.FPTransducer = 0
                                    Case 21 : EDM.Cfg.IAT_Enable = False
                                    Case 25 : EDM.Cfg.OAT_Enable = False
                                    Case 26 : EDM.Cfg.OilT_Enable = False
                                    Case 27 : EDM.Cfg.OilP_Enable = False
                                End Select
                            End If

                    End Select

                End If
            End If

            ctl.Captions(0).Text = title
            RemoveGaugeFromList(title)

            ' Reloads the configuration for the new name at this position and stamps its label
            ' before ConfigureGauge draws it from its limit entry.
            cur_gauge = GetGauge(title, CType(ctl.Tag, Byte))
            cur_gauge.label = title
            ConfigureGauge(ctl, cur_gauge, EDM.Limits(cur_gauge.limit_idx))

            EDM.EnableChannel(cur_gauge.data_idx)
            UpdateFQtyLabel()

            idx = lbGauges.Items.IndexOf("OAT")
            Me.lblOAT.Visible = (idx > -1)
            EDM.DisplayChanged = True
        Catch ex As Exception
            DbgOut(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Pushes the spin-box values into the zoomed preview Gauge. The scale and the first one or two
    ''' tick sets span GaugeMin to GaugeMax, the first band starts at the minimum and the last band
    ''' stops at the maximum. Band1 to BandCnt are then ordered: Band2 is raised to Band1, then each
    ''' higher boundary pulls the one below it down. For example, Band2 50 and Band3 40 leave both
    ''' at 40.
    ''' </summary>
    Private Sub RefreshGauge()
        Try
            ' A minimum above the maximum is pulled down to it, so the scale is never inverted.
            If (GaugeMax.Value < GaugeMin.Value) Then GaugeMin.Value = GaugeMax.Value
            Gauge.Scales(0).MinValue = GaugeMin.Value
            Gauge.Scales(0).MaxValue = GaugeMax.Value
            Gauge.Scales(0).Bands(0).StartValue = GaugeMin.Value
            ' Assumes the gauge has at least one band.
            Gauge.Scales(0).Bands(Gauge.Scales(0).Bands.Count - 1).StopValue = GaugeMax.Value
            Band1.Value = GaugeMin.Value

            If (Gauge.Scales(0).Ticks.Count > 0) Then
                Gauge.Scales(0).Ticks(0).StartValue = GaugeMin.Value
                Gauge.Scales(0).Ticks(0).StopValue = GaugeMax.Value
                If (Gauge.Scales(0).Ticks.Count > 1) Then
                    Gauge.Scales(0).Ticks(1).StartValue = GaugeMin.Value
                    Gauge.Scales(0).Ticks(1).StopValue = GaugeMax.Value
                End If
            End If

            If (BandCnt.Value > 1) Then
                If (Band2.Value < Band1.Value) Then Band2.Value = Band1.Value
            End If
            If (BandCnt.Value > 2) Then
                If (Band2.Value > Band3.Value) Then Band2.Value = Band3.Value
                If (Band3.Value < Band2.Value) Then Band3.Value = Band2.Value
            End If
            If (BandCnt.Value > 3) Then
                If (Band3.Value > Band4.Value) Then Band3.Value = Band4.Value
                If (Band4.Value < Band3.Value) Then Band4.Value = Band3.Value
            End If
            If (BandCnt.Value > 4) Then
                If (Band4.Value > Band5.Value) Then Band4.Value = Band5.Value
                If (Band5.Value < Band4.Value) Then Band5.Value = Band4.Value
            End If
            ' A visible HighAlarm overrides the top boundary of the last band in use; with BandCnt
            ' 3 it sets Band3. A visible LowAlarm sets Band2.
            If (HighAlarm.Visible) Then
                Select Case BandCnt.Value
                    Case 5 : Band5.Value = HighAlarm.Value
                    Case 4 : Band4.Value = HighAlarm.Value
                    Case 3 : Band3.Value = HighAlarm.Value
                    Case 2 : Band2.Value = HighAlarm.Value
                End Select
            End If
            If (LowAlarm.Visible) Then Band2.Value = LowAlarm.Value

            ' After SetBands, the scale limits are read back so that the spin boxes match the
            ' gauge.
            SetBands(Gauge)
            GaugeMin.Value = CDec(Gauge.Scales(0).MinValue)
            GaugeMax.Value = CDec(Gauge.Scales(0).MaxValue)
            NeedPreview = False
        Catch ex As Exception
            DbgOut(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Writing GaugeMin and GaugeMax in the first pass raises their ValueChanged handlers, which
    ''' may move the alarms and set NeedPreview; the second pass applies those adjusted values.
    ''' NeedPreview is cleared here too, so it ends False even if a pass threw.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        RefreshGauge()
        RefreshGauge()
        NeedPreview = False
    End Sub

    ''' <summary>
    ''' Accepts the zoomed gauge's bands into the EDM's limits and colours and back into the gauge
    ''' that was double-clicked. Limits are stored in tenths for a one-decimal gauge.
    ''' </summary>
    Private Sub Unzoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Unzoom.Click
        Try
            ' Brings back the turbine or piston gauge array, depending on the EDM type, and
            ' restores wizard navigation.
            If EDM.Cfg.Turbine_EDM Then TurbineArray.BringToFront() Else GaugeArray.BringToFront()
            EnableNavigation(True)
            ' Only the low five bits of the zoomed control's Tag select the EDM gauge whose
            ' configuration is used.
            Dim g As DisplayCfgData = EDM.GetGauge(CType(LastCtlUsed.Tag And 31, Byte)).DispCfg
            Dim cnt As Integer = Gauge.Scales(0).Bands.Count
            Dim places As Integer = IIf(g.dp_loc And GaugeMode.gmDecimalOne, 10, 1)
            With EDM.Limits(g.limit_idx)
                ' N bands need N+1 boundaries: each band's start, then the last band's stop. Three
                ' bands starting at 0, 50 and 200 and ending at 240 on a one-decimal gauge give
                ' RangeCnt 4 and RangeData 0, 500, 2000, 2400.
                .RangeCnt = cnt + 1
                For i As Integer = 0 To cnt - 1
                    .RangeData(i) = Gauge.Scales(0).Bands(i).StartValue * places
                    ' Each band's colour is stored as a number through ColorNoLookup, at the same
                    ' index as the band.
                    g.colors(i) = CByte(ColorNoLookup(Gauge.Scales(0).Bands(i).BackColor))
                Next
                .RangeData(cnt) = Gauge.Scales(0).Bands(cnt - 1).StopValue * places
            End With
            ConfigureGauge(LastCtlUsed, g, EDM.Limits(g.limit_idx))
            ' The limits are written back regardless; only a spin-box edit (GaugeChanged) marks
            ' the display as changed.
            If GaugeChanged Then
                EDM.DisplayChanged = True
                Status = "Gauge changes accepted"
            End If
        Catch ex As Exception
            DbgOut(ex.ToString)
        End Try
    End Sub

    Private Sub GaugeMin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GaugeMin.ValueChanged
        ' Snaps the entry to the increment first. That assignment can raise this event again, and
        ' the inner call sees a value already rounded. While m_LoadingData is set, another handler
        ' caused the change, so only rounding is done, which stops the handlers from bouncing
        ' values back and forth.
        GaugeMin.Value = RoundToStepValue(GaugeMin.Value, GaugeMin.Increment)
        If (m_LoadingData) Then
            Exit Sub
        End If
        m_LoadingData = True
        ' Keeps GaugeMin <= LowAlarm <= HighAlarm <= GaugeMax by pushing the higher values up to
        ' meet a raised minimum.
        If (GaugeMin.Value > LowAlarm.Value) Then
            LowAlarm.Value = GaugeMin.Value
        End If
        If (LowAlarm.Value > HighAlarm.Value) Then
            HighAlarm.Value = LowAlarm.Value
        End If
        If (HighAlarm.Value > GaugeMax.Value) Then
            RaiseMaxToHighAlarm()
        End If
        m_LoadingData = False
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub GaugeMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GaugeMin.LostFocus
        Dim temp As Double
        ' Val reads only the leading number of the text, so "12abc" compares as 12; a differing
        ' entry reruns the ValueChanged rules when the box loses focus.
        temp = Val(GaugeMin.Text)
        If CDbl(temp) <> GaugeMin.Value Then
            GaugeMin_ValueChanged(sender, e)
        End If
    End Sub

    Private Sub HighAlarm_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighAlarm.ValueChanged
        HighAlarm.Value = RoundToStepValue(HighAlarm.Value, HighAlarm.Increment)
        If (m_LoadingData) Then
            Exit Sub
        End If
        m_LoadingData = True
        ' A high alarm past the scale widens the scale, and one below the low alarm drags the low
        ' alarm down; the minimum then follows LowAlarm down.
        If (HighAlarm.Value > GaugeMax.Value) Then
            RaiseMaxToHighAlarm()
        End If
        If (HighAlarm.Value < LowAlarm.Value) Then
            LowAlarm.Value = HighAlarm.Value
        End If

        If (GaugeMin.Value > LowAlarm.Value) Then
            Dim minval As Decimal
            minval = RoundToStepValue(LowAlarm.Value, GaugeMin.Increment)
            ' With LowAlarm 47 and an increment of 10, rounding gives 50, which differs from 47,
            ' so GaugeMin becomes 40; an alarm already on a step, such as 40, gives 40. The result
            ' is never above LowAlarm.
            GaugeMin.Value = CType(IIf(minval <> LowAlarm.Value, minval - GaugeMin.Increment, minval), Decimal)
        End If
        m_LoadingData = False
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub HighAlarm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighAlarm.LostFocus
        Dim temp As Double
        temp = Val(HighAlarm.Text)
        If CDbl(temp) <> HighAlarm.Value Then
            HighAlarm_ValueChanged(sender, e)
        End If
    End Sub

    Private Sub LowAlarm_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowAlarm.ValueChanged
        LowAlarm.Value = RoundToStepValue(LowAlarm.Value, LowAlarm.Increment)
        If (m_LoadingData) Then
            Exit Sub
        End If
        m_LoadingData = True
        ' Lowers the minimum to a step at or below the new low alarm by the same rule. If that
        ' step is under GaugeMin.Minimum, the alarm is raised to that floor instead.
        If (LowAlarm.Value < GaugeMin.Value) Then
            Dim temp As Decimal
            Dim tempMin As Decimal = RoundToStepValue(LowAlarm.Value, GaugeMin.Increment)
            temp = CType(IIf(tempMin <> LowAlarm.Value, tempMin - GaugeMin.Increment, tempMin), Decimal)
            If (temp < GaugeMin.Minimum) Then
                LowAlarm.Value = GaugeMin.Minimum
            Else
                GaugeMin.Value = temp
            End If
        End If
        If (LowAlarm.Value > HighAlarm.Value) Then
            HighAlarm.Value = LowAlarm.Value
        End If

        If (HighAlarm.Value > GaugeMax.Value) Then
            RaiseMaxToHighAlarm()
        End If
        m_LoadingData = False
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub LowAlarm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowAlarm.LostFocus
        Dim temp As Double
        temp = Val(LowAlarm.Text)
        If CDbl(temp) <> LowAlarm.Value Then
            LowAlarm_ValueChanged(sender, e)
        End If
    End Sub

    Private Sub GaugeMax_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GaugeMax.ValueChanged
        GaugeMax.Value = RoundToStepValue(GaugeMax.Value, GaugeMax.Increment)
        If (m_LoadingData) Then
            Exit Sub
        End If
        m_LoadingData = True
        ' Lowering the maximum drags HighAlarm and then LowAlarm down to it, then moves GaugeMin
        ' below LowAlarm with the same step-below rule.
        If (GaugeMax.Value < HighAlarm.Value) Then
            HighAlarm.Value = GaugeMax.Value
        End If
        If (LowAlarm.Value > HighAlarm.Value) Then
            LowAlarm.Value = HighAlarm.Value
        End If
        If (GaugeMin.Value > LowAlarm.Value) Then
            Dim minval As Decimal
            minval = RoundToStepValue(LowAlarm.Value, GaugeMin.Increment)
            GaugeMin.Value = CType(IIf(minval <> LowAlarm.Value, minval - GaugeMin.Increment, minval), Decimal)
        End If
        m_LoadingData = False
        GaugeChanged = True
        NeedPreview = True
    End Sub

    Private Sub GaugeMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GaugeMax.LostFocus
        Dim temp As Double
        temp = Val(GaugeMax.Text)
        If CDbl(temp) <> GaugeMax.Value Then
            GaugeMax_ValueChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Moves GaugeMax to the first step of its increment at or above HighAlarm. Setting
    ''' NumericUpDown.Value above Maximum throws, so Maximum is widened first to fit that step.
    ''' </summary>
    Private Sub RaiseMaxToHighAlarm()
        Dim maxval As Decimal = RoundToStepValue(HighAlarm.Value, GaugeMax.Increment)
        ' HighAlarm 243 with increment 10 rounds to 240, which is below 243, so GaugeMax becomes
        ' 250; 247 rounds to 250, which is used as is.
        If (maxval < HighAlarm.Value) Then maxval = maxval + GaugeMax.Increment
        If (maxval > GaugeMax.Maximum) Then GaugeMax.Maximum = maxval
        GaugeMax.Value = maxval
    End Sub

    ''' <summary>
    ''' Rounds to the nearest multiple of step_val, with halves going away from zero. Steps up to 1
    ''' scale by 10 and truncate: 2.37 with step 0.1 gives (23.7 + 0.5) / 1 = 24.2, truncated to 24,
    ''' times 0.1, so 2.4. Larger steps use integer division by the step converted to Int64: 47 with
    ''' step 10 gives 52 \ 10 = 5, so 50. Negative values subtract the half step, so -47 gives -50.
    ''' </summary>
    Private Function RoundToStepValue(ByVal value As Decimal, ByVal step_val As Decimal) As Decimal
        Dim add As Decimal
        Dim newValue As Decimal = value
        add = CType(IIf(System.Convert.ToDouble(step_val) <= 1, Decimal.Multiply(5, step_val), (0.5 * System.Convert.ToDouble(step_val))), Decimal)
        If (value < 0) Then
            add = Decimal.Negate(add)
        End If

        If (System.Convert.ToDouble(step_val) <= 1) Then
            newValue = Decimal.Truncate(((value * 10) + add) / (step_val * 10)) * step_val
        Else
            newValue = CType((((value + add) \ CType(step_val, Int64)) * step_val), Decimal)
        End If

        Return newValue
    End Function

    ''' <summary>
    ''' Rounds both ends to multiples of step_val before storing them as Double band edges.
    ''' </summary>
    Private Sub SetBand(ByRef band As gms.Instruments.LGauge.Band, ByVal start_val As Decimal, ByVal stop_val As Decimal, ByVal step_val As Decimal)
        Dim start_value As Decimal = RoundToStepValue(start_val, step_val)
        Dim stop_value As Decimal = RoundToStepValue(stop_val, step_val)
        band.StartValue = CDbl(start_value)
        band.StopValue = CDbl(stop_value)
    End Sub
End Class
