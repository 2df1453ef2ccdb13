' Wires the engine, OAT, voltage and RPM gauge editors of the display wizard to the EDM's gauge
' configuration and limit tables. For the general gauge editor, btnGaugeDefaults_Click reloads a
' gauge's default limits and copies them into the max, min, alarm and band editors, while the OAT
' and voltage radio buttons apply fixed presets. The RPM dial has its own zoom flow.
' RPM_DoubleClick copies the dial into the RPMGauge editor, and the band, alarm and max handlers
' keep the band starts in ascending order. RefreshRPM redraws the editor's annulars from those
' values, and RPMUnzoom_Click writes the annulars back into the limit table and rebuilds the RPM
' dial through ConfigureAGauge.
Imports EDMConfig.Common
Imports GMS.Instruments
Imports System.IO.File
Imports System.IO.Path

Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

#Region " Engine, RPM, Misc Gauges "

    ''' <summary>
    ''' Reloads the default limits for the gauge tagged on LastCtlUsed and fills the detail editors
    ''' from the gauge redrawn from those limits. It takes no values straight from the limit table
    ''' except the two alarms. Any exception is logged to DbgOut and the editors keep whatever was
    ''' written before it.
    ''' </summary>
    Private Sub btnGaugeDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGaugeDefaults.Click
        Dim places As Integer = 1
        Try
            Dim g As Gauge = Globals.EDM.GetGauge(LastCtlUsed.Tag)
            ' In turbine mode the data-index check is skipped and defaults always load.
            If Globals.TurbineMode Then
            ElseIf g.DispCfg.data_idx = 1 Then
                ' Similar to voltage gauges, the Config Wizard sets data index 1 (RPM)
                ' for the EGT. We just ignore it here and force them to pick one.
                If rbOAT_In_C.Checked Then rbOAT_In_C_CheckedChanged(sender, e)
                Exit Sub
            End If
            Globals.EDM.LoadGaugeDefaults(g.DispCfg.limit_idx)
            ' The gauge is fetched again after LoadGaugeDefaults so that its display configuration
            ' reflects the reloaded defaults.
            g = Globals.EDM.GetGauge(LastCtlUsed.Tag)
            ' The limit table holds tenths when the gmDecimalOne bit is set in dp_loc, so values
            ' are divided by 10 (a stored 145 shows as 14.5).
            If g.DispCfg.dp_loc And GaugeMode.gmDecimalOne Then places = 10S
            Dim l As LimitData = Globals.EDM.Limits(g.DispCfg.limit_idx)
            ' A table with fewer than two entries would leave no band to draw, so the defaults are
            ' loaded once more before the limits are read again.
            If l.RangeCnt < 2 Then
                Globals.EDM.LoadGaugeDefaults(g.DispCfg.limit_idx)
                l = Globals.EDM.Limits(g.DispCfg.limit_idx)
            End If
            Dim maxi As Double = Globals.MaximumValue(g.DispCfg.limit_idx)
            Dim mini As Double = Globals.MinimumValue(g.DispCfg.limit_idx)
            ' Every editor's range is set to this limit's bounds before any value is assigned
            ' below, so the new values are checked against this gauge's range and not the previous
            ' gauge's.
            GaugeMax.Maximum = maxi
            GaugeMax.Minimum = mini
            GaugeMin.Maximum = maxi
            GaugeMin.Minimum = mini
            Band1.Maximum = maxi
            Band1.Minimum = mini
            Band2.Maximum = maxi
            Band2.Minimum = mini
            Band3.Maximum = maxi
            Band3.Minimum = mini
            Band4.Maximum = maxi
            Band4.Minimum = mini
            Band5.Maximum = maxi
            Band5.Minimum = mini
            ConfigureGauge(Gauge, g.DispCfg, l)
            ' InitDetail stays True while the editors are filled and is cleared at the end of the
            ' method.
            InitDetail = True
            BandCnt.Value = Gauge.Scales(0).Bands.Count
            ' The scale ends are taken from the drawn bands: the max is the last band's stop and
            ' the min is the first band's start.
            GaugeMax.Value = Gauge.Scales(0).Bands(Gauge.Scales(0).Bands.Count - 1).StopValue
            GaugeMin.Value = Gauge.Scales(0).Bands(0).StartValue
            ' The alarms come from the inner breakpoints. With RangeCnt 5, the high alarm is l(3)
            ' and the low alarm is l(1), both scaled by places.
            HighAlarm.Value = l(l.RangeCnt - 2) / places
            LowAlarm.Value = l(1) / places
            Band1.ColorValue = Gauge.Scales(0).Bands(0).BackColor
            Band1.Value = Gauge.Scales(0).Bands(0).StartValue
            ' Editors beyond the band count keep their previous values; only the first BandCnt
            ' editors are refreshed.
            If BandCnt.Value > 1 Then
                Band2.ColorValue = Gauge.Scales(0).Bands(1).BackColor
                Band2.Value = Gauge.Scales(0).Bands(1).StartValue
                If BandCnt.Value > 2 Then
                    Band3.ColorValue = Gauge.Scales(0).Bands(2).BackColor
                    Band3.Value = Gauge.Scales(0).Bands(2).StartValue
                    If BandCnt.Value > 3 Then
                        Band4.ColorValue = Gauge.Scales(0).Bands(3).BackColor
                        Band4.Value = Gauge.Scales(0).Bands(3).StartValue
                        If BandCnt.Value > 4 Then
                            Band5.ColorValue = Gauge.Scales(0).Bands(4).BackColor
                            Band5.Value = Gauge.Scales(0).Bands(4).StartValue
                        End If
                    End If
                End If
            End If
            ' Loading defaults for the OAT limit in turbine mode, or for the EGT limit otherwise,
            ' resets the OAT unit flag to Fahrenheit.
            If Globals.TurbineMode Then
                If g.DispCfg.limit_idx = MFD_MAP_IDX.ldsOat Then
                    Globals.EDM.Cfg.OAT_Is_F = True
                End If
            ElseIf g.DispCfg.limit_idx = MFD_MAP_IDX.ldsEgt Then
                Globals.EDM.Cfg.OAT_Is_F = True
            End If
            Globals.DbgOut(g.Label & " gauge defaults loaded" & vbCr & "---------------------" & vbCr & g.ToString)
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
        NeedPreview = True
        InitDetail = False
    End Sub

    ''' <summary>
    ''' Applies the OAT unit choice. Celsius is a fixed preset and Fahrenheit reloads the table
    ''' defaults. The call into btnGaugeDefaults_Click is made only when F is checked, and that
    ''' method calls back here only when C is checked, so the two don't loop while just one of them
    ''' is checked.
    ''' </summary>
    Private Sub rbOAT_In_C_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOAT_In_C.CheckedChanged
        Try
            Dim DisplayCfg As DisplayCfgData = Globals.EDM.GetGauge(LastCtlUsed.Tag).DispCfg
            If rbOAT_In_C.Checked Then
                ' Celsius preset: a -50 to 50 scale with three lime bands starting at -50, -5 and
                ' 0.
                Globals.EDM.Cfg.OAT_Is_F = False
                GaugeMax.Value = 50
                GaugeMin.Value = -50
                BandCnt.Value = 3
                Band1.ColorValue = Color.Lime
                Band2.ColorValue = Color.Lime
                Band3.ColorValue = Color.Lime
                Band1.Value = -50
                Band2.Value = -5
                Band3.Value = 0
                DisplayCfg.dp_loc = 128
            End If
            ' This handler is attached only to rbOAT_In_C. Choosing F reaches this point when that
            ' choice unchecks C.
            If rbOAT_In_F.Checked Then
                Globals.EDM.Cfg.OAT_Is_F = True
                DisplayCfg.dp_loc = 128
                btnGaugeDefaults_Click(sender, e)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies a fixed voltage preset with bands coloured red, yellow, lime and red. The handler
    ''' fires for both radio buttons, so switching raises it twice. Each call applies the preset of
    ''' whichever button is checked at that moment.
    ''' </summary>
    Private Sub Voltage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb12Volt.CheckedChanged, rb24Volt.CheckedChanged
        Try
            Dim DisplayCfg As DisplayCfgData = Globals.EDM.GetGauge(LastCtlUsed.Tag).DispCfg
            BandCnt.Value = 4
            Band1.ColorValue = Color.Red
            Band2.ColorValue = Color.Yellow
            Band3.ColorValue = Color.Lime
            Band4.ColorValue = Color.Red
            DisplayCfg.dp_loc = 1
            ' m_LoadingData is set around the value assignments and cleared before GaugeChanged
            ' and NeedPreview are set.
            m_LoadingData = True
            If rb12Volt.Checked Then
                ' 12 V preset: the scale runs from 12 to 15 and the bands start at 12, 12, 13 and
                ' 15. Because the first two bands both start at 12, the red band is empty.
                GaugeMax.Value = 15
                GaugeMin.Value = 12
                HighAlarm.Value = 15
                LowAlarm.Value = 12
                Band1.Value = 12
                Band2.Value = 12
                Band3.Value = 13
                Band4.Value = 15
            End If
            If rb24Volt.Checked Then
                ' 24 V preset: the scale runs from 24 to 30 and the bands start at 24, 24, 26 and
                ' 30.
                GaugeMax.Value = 30
                GaugeMin.Value = 24
                HighAlarm.Value = 30
                LowAlarm.Value = 24
                Band1.Value = 24
                Band2.Value = 24
                Band3.Value = 26
                Band4.Value = 30
            End If
            m_LoadingData = False
            GaugeChanged = True
            NeedPreview = True
        Catch ex As Exception
        End Try
    End Sub

#Region " RPM "

    ' Handles the double-click event on the RPM gauge.
    Private Sub RPM_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPM.DoubleClick
        ' Opens the RPM zoom editor by copying the main RPM dial's scale, annulars and colours
        ' into RPMGauge and the band editors. Permission for limit index 19 then decides which
        ' editing controls are usable.
        Try
            Dim cnt As Integer = RPM.Scales(0).Annulars.Count
            Dim mini As Double = RPM.Scales(0).MinValue
            Dim maxi As Double = RPM.Scales(0).MaxValue
            RPMUnzoom.Visible = True
            ' Without permission on a primary unit, the zoom still opens. The defaults button is
            ' hidden here, and the editing controls are disabled in the block at the end.
            If Globals.EDM.Cfg.IsPrimary AndAlso Not Globals.OKtoChange(19) Then
                MessageBox.Show(CANNOT_MODIFY)
                btnDefaultRPM.Visible = False
            End If
            m_DetailLimitIdx = 19
            RPMZoom.BringToFront()
            EnableNavigation(False)
            ' The scale bounds are set before SetAnnularsCnt, which builds each new annular across
            ' the current MinValue to MaxValue.
            RPMGauge.Scales(0).MaxValue = maxi
            RPMGauge.Scales(0).MinValue = mini
            RPMBand1.Value = mini
            SetAnnularsCnt(RPMGauge, cnt)
            RPMBandCnt.Value = cnt
            For i As Integer = 0 To cnt - 1
                GaugeColors(i) = RPM.Scales(0).Annulars(i).BackColor
                RPMGauge.Scales(0).Annulars(i).StartValue = RPM.Scales(0).Annulars(i).StartValue
                RPMGauge.Scales(0).Annulars(i).StopValue = RPM.Scales(0).Annulars(i).StopValue
                RPMGauge.Scales(0).Annulars(i).BackColor = GaugeColors(i)
            Next
            ' The band editors are filled from the highest band down. If an assignment throws, the
            ' start value is clamped to whichever scale bound it passes.
            If cnt > 4 Then
                Try
                    RPMBand5.ColorValue = GaugeColors(4)
                    RPMBand5.Value = RPM.Scales(0).Annulars(4).StartValue
                Catch ex As Exception
                    If RPM.Scales(0).Annulars(4).StartValue > maxi Then RPMBand5.Value = maxi
                    If RPM.Scales(0).Annulars(4).StartValue < mini Then RPMBand5.Value = mini
                End Try
            End If
            If cnt > 3 Then
                Try
                    RPMBand4.ColorValue = GaugeColors(3)
                    RPMBand4.Value = RPM.Scales(0).Annulars(3).StartValue
                Catch ex As Exception
                    If RPM.Scales(0).Annulars(3).StartValue > maxi Then RPMBand4.Value = maxi
                    If RPM.Scales(0).Annulars(3).StartValue < mini Then RPMBand4.Value = mini
                End Try
            End If
            If cnt > 2 Then
                Try
                    RPMBand3.ColorValue = GaugeColors(2)
                    RPMBand3.Value = RPM.Scales(0).Annulars(2).StartValue
                Catch ex As Exception
                    If RPM.Scales(0).Annulars(2).StartValue > maxi Then RPMBand3.Value = maxi
                    If RPM.Scales(0).Annulars(2).StartValue < mini Then RPMBand3.Value = mini
                End Try
            End If
            If cnt > 1 Then
                Try
                    RPMBand2.ColorValue = GaugeColors(1)
                    RPMBand2.Value = RPM.Scales(0).Annulars(1).StartValue
                Catch ex As Exception
                    If RPM.Scales(0).Annulars(1).StartValue > maxi Then RPMBand2.Value = maxi
                    If RPM.Scales(0).Annulars(1).StartValue < mini Then RPMBand2.Value = mini
                End Try
            End If
            Try
                RPMBand1.ColorValue = GaugeColors(0)
                RPMBand1.Value = RPM.Scales(0).Annulars(0).StartValue
            Catch ex As Exception
                If RPM.Scales(0).Annulars(0).StartValue > maxi Then RPMBand1.Value = maxi
                If RPM.Scales(0).Annulars(0).StartValue < mini Then RPMBand1.Value = mini
            End Try
            RPMMax.Value = RPM.Scales(0).MaxValue
            RPMGauge.Scales(0).Needles(0).Value = mini
            RPMBandCnt.Value = cnt
            ' Selects the preset radio button that matches the band count. Counts outside 2 to 5
            ' leave all of the preset buttons untouched.
            Select Case RPMBandCnt.Value
                Case 2
                    RPMRG.Checked = True
                Case 3
                    RPMRYG.Checked = True
                Case 4
                    RPMRGRG.Checked = True
                Case 5
                    RPMRYGRG.Checked = True
            End Select
            RefreshRPM()
            ' Copying values into the editors can set GaugeChanged through the band handlers, so
            ' the flag is cleared here. Opening the zoom does not count as an edit.
            GaugeChanged = False
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
        Try
            ' This runs even if the copy above failed, so the editing controls always follow the
            ' permission for limit index 19.
            Dim enabled As Boolean = Globals.OKtoChange(19)
            RPMMax.Enabled = enabled
            RPMUnzoom.Visible = enabled
            RPMHiAlarm.Enabled = enabled
            gbRPMBands.Enabled = enabled
            pnlRPMOptions.Visible = enabled
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Redraws the zoom editor's annulars from the band, max and high-alarm editors, using the RPM
    ''' display configuration (gauge 9) for tic adjustment. Failures only set Status.
    ''' </summary>
    Private Sub RefreshRPM()
        Try
            Dim DisplayCfg As DisplayCfgData = Globals.EDM.GetGauge(9).DispCfg
            ' Band starts must not decrease. Band 2 is pulled down to band 3, and band 1 to band
            ' 2.
            If RPMBandCnt.Value > 2 AndAlso RPMBand2.Value > RPMBand3.Value Then
                RPMBand2.Value = RPMBand3.Value
            End If
            If RPMBand1.Value > RPMBand2.Value Then RPMBand1.Value = RPMBand2.Value
            ' Set the new scaling factors
            ' Make sure minimum is at least 0 before assigning it to the gauge
            RPMGauge.Scales(0).MinValue = IIf(RPMBand1.Value < 0, 0, RPMBand1.Value)
            ' AdjustAGaugeTics may move the scale ends. The adjusted ends are then written back
            ' into RPMBand1 and RPMMax, so later steps use the adjusted values.
            RPMGauge.Scales(0).MaxValue = RPMMax.Value
            ' Tweak scaling factors of gauge to permit the drawing of tic marks
            AdjustAGaugeTics(RPMGauge, DisplayCfg)
            RPMBand1.Value = RPMGauge.Scales(0).MinValue
            RPMMax.Value = RPMGauge.Scales(0).MaxValue
            ' Set the number of bands
            SetAnnularsCnt(RPMGauge, RPMBandCnt.Value)
            ' Disable all band settings not required for the selected band count
            RPMBand5.Visible = (RPMBandCnt.Value > 4)
            ' Only the editors for the current band count stay visible; band 1 is always shown.
            lblRPMBand5.Visible = (RPMBandCnt.Value > 4)
            RPMBand4.Visible = (RPMBandCnt.Value > 3)
            lblRPMBand4.Visible = (RPMBandCnt.Value > 3)
            RPMBand3.Visible = (RPMBandCnt.Value > 2)
            lblRPMBand3.Visible = (RPMBandCnt.Value > 2)
            RPMBand2.Visible = (RPMBandCnt.Value > 1)
            lblRPMBand2.Visible = (RPMBandCnt.Value > 1)

            ' The topmost band in use is marked as the limit band, given colour code 195, and
            ' starts at the high alarm. With 3 bands and a high alarm of 2700, RPMBand3 becomes
            ' 2700.
            Select Case RPMBandCnt.Value
                Case 5
                    RPMBand5.HighOrLowLimit = True
                    RPMBand4.HighOrLowLimit = False
                    RPMBand3.HighOrLowLimit = False
                    RPMBand2.HighOrLowLimit = False
                    RPMBand5.SelectedColor = 195
                    RPMBand5.Value = RPMHiAlarm.Value
                Case 4
                    RPMBand4.HighOrLowLimit = True
                    RPMBand3.HighOrLowLimit = False
                    RPMBand2.HighOrLowLimit = False
                    RPMBand4.SelectedColor = 195
                    RPMBand4.Value = RPMHiAlarm.Value
                Case 3
                    RPMBand3.HighOrLowLimit = True
                    RPMBand2.HighOrLowLimit = False
                    RPMBand3.SelectedColor = 195
                    RPMBand3.Value = RPMHiAlarm.Value
                Case Else
                    RPMBand2.SelectedColor = 195
                    RPMBand2.HighOrLowLimit = True
                    RPMBand2.Value = RPMHiAlarm.Value
            End Select

            ' Establish the colors assigned to each band
            RPMGauge.Scales(0).Annulars(0).BackColor = RPMBand1.ColorValue
            ' Establish the breaking points of the bands
            RPMGauge.Scales(0).Annulars(0).StartValue = RPMBand1.Value
            ' If we have only one band, the NavigationLevel extends the annulars range
            ' All other conditions will fixup others later
            If RPMBandCnt.Value = 1 Then
                ' Each annular stops where the next one starts, and the last stops at RPMMax. For
                ' example, with 3 bands starting at 0, 500 and 2700 and a max of 3000, the
                ' annulars span 0–500, 500–2700 and 2700–3000.
                RPMGauge.Scales(0).Annulars(0).StopValue = RPMMax.Value
            Else
                RPMGauge.Scales(0).Annulars(0).StopValue = RPMBand2.Value
                ' Set or reset the colors of the succeeding bands
                RPMGauge.Scales(0).Annulars(1).BackColor = RPMBand2.ColorValue
                ' Establish the breaking points of the bands
                RPMGauge.Scales(0).Annulars(1).StartValue = RPMBand2.Value

                If RPMBandCnt.Value = 2 Then
                    RPMGauge.Scales(0).Annulars(1).StopValue = RPMMax.Value
                Else
                    RPMGauge.Scales(0).Annulars(1).StopValue = RPMBand3.Value
                    ' Set or reset the colors of the succeeding bands
                    RPMGauge.Scales(0).Annulars(2).BackColor = RPMBand3.ColorValue
                    ' Establish the breaking points of the bands
                    RPMGauge.Scales(0).Annulars(2).StartValue = RPMBand3.Value
                    RPMGauge.Scales(0).Annulars(2).StopValue = RPMMax.Value

                    If RPMBandCnt.Value = 3 Then
                        ' For exactly 3 bands the third annular ends at the max; otherwise its
                        ' stop is replaced by band 4's start.
                        RPMGauge.Scales(0).Annulars(2).StopValue = RPMMax.Value
                    Else
                        RPMGauge.Scales(0).Annulars(2).StopValue = RPMBand4.Value
                        ' Set or reset the colors of the succeeding bands
                        RPMGauge.Scales(0).Annulars(3).BackColor = RPMBand4.ColorValue
                        ' Establish the breaking points of the bands
                        RPMGauge.Scales(0).Annulars(3).StartValue = RPMBand4.Value
                        RPMGauge.Scales(0).Annulars(3).StopValue = RPMMax.Value

                        If RPMBandCnt.Value = 4 Then
                            ' For exactly 4 bands the fourth annular ends at the max; otherwise it
                            ' stops at band 5's start.
                            RPMGauge.Scales(0).Annulars(3).StopValue = RPMMax.Value
                        Else
                            RPMGauge.Scales(0).Annulars(3).StopValue = RPMBand5.Value
                            ' Set or reset the colors of the succeeding bands
                            RPMGauge.Scales(0).Annulars(4).BackColor = RPMBand5.ColorValue
                            ' Establish the breaking points of the bands
                            RPMGauge.Scales(0).Annulars(4).StartValue = RPMBand5.Value
                            RPMGauge.Scales(0).Annulars(4).StopValue = RPMMax.Value
                        End If
                    End If
                End If
            End If

            ' Make sure minimum is at least 0 before assigning it to the gauge
            RPMGauge.Scales(0).MinValue = IIf(RPMBand1.Value < 0, 0, RPMBand1.Value)
            ' The scale bounds are applied again after the annulars are rebuilt, with the minimum
            ' kept at 0 or above.
            RPMGauge.Scales(0).MaxValue = RPMMax.Value
            NeedPreview = False
        Catch ex As Exception
            Status = "Error setting RPM gauge values"
        End Try
    End Sub

    ''' <summary>
    ''' A new band count reseeds the bands below the high alarm and redraws the editor. With 3 bands
    ''' and a high alarm of 2700, band 2 starts at 2650 and band 3 at 2700; for any other count,
    ''' band 2 takes the alarm.
    ''' </summary>
    Private Sub RPMBandCnt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPMBandCnt.ValueChanged
        Try
            If Initialized Then
                ' The handler does nothing before Initialized, so values loaded during setup don't
                ' reseed the bands.
                Select Case RPMBandCnt.Value
                    Case 3
                        RPMBand3.Value = RPMHiAlarm.Value
                        RPMBand2.Value = RPMHiAlarm.Value - 50
                    Case Else
                        RPMBand2.Value = RPMHiAlarm.Value
                End Select
                GaugeChanged = True
                RefreshRPM()
            End If
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
    End Sub

#Region " Handle 5 RPM Bands and corresponding labels and Min, Max, Low, Abuse fields and labels "

    ''' <summary>
    ''' The band handlers keep the band starts in ascending order by moving the neighbouring band.
    ''' When a band is the topmost one in use, its value also becomes the high alarm. Setting a
    ''' neighbour raises that neighbour's handler in turn.
    ''' </summary>
    Private Sub RPMBand1_Changed() Handles RPMBand1.Changed
        Try
            If Initialized Then
                If RPMBand2.Value < RPMBand1.Value Then RPMBand2.Value = RPMBand1.Value
                If RPMBand1.Value > RPMBand2.Value Then RPMBand2.Value = RPMBand1.Value
                GaugeChanged = True
                NeedPreview = True
            End If
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
    End Sub

    Private Sub RPMBand2_Changed() Handles RPMBand2.Changed
        Try
            If Initialized Then
                If RPMBand2.Value < RPMBand1.Value Then RPMBand2.Value = RPMBand1.Value
                If RPMBand2.Value > RPMBand3.Value Then RPMBand3.Value = RPMBand2.Value
                ' With 2 bands, band 2 is the top band, so it sets the high alarm.
                If RPMBandCnt.Value = 2 Then RPMHiAlarm.Value = RPMBand2.Value
                GaugeChanged = True
                NeedPreview = True
            End If
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
    End Sub

    Private Sub RPMBand3_Changed() Handles RPMBand3.Changed
        Try
            If Initialized Then
                If RPMBand3.Value < RPMBand2.Value Then RPMBand2.Value = RPMBand3.Value
                If RPMBand3.Value > RPMBand4.Value Then RPMBand4.Value = RPMBand3.Value
                ' With 3 bands, band 3 is the top band and sets the high alarm.
                If RPMBandCnt.Value = 3 Then RPMHiAlarm.Value = RPMBand3.Value
                GaugeChanged = True
                NeedPreview = True
            End If
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
    End Sub

    Private Sub RPMBand4_Changed() Handles RPMBand4.Changed
        Try
            If Initialized Then
                If RPMBand4.Value < RPMBand3.Value Then RPMBand3.Value = RPMBand4.Value
                If RPMBand4.Value > RPMBand5.Value Then RPMBand5.Value = RPMBand4.Value
                ' With 4 bands, band 4 is the top band and sets the high alarm.
                If RPMBandCnt.Value = 4 Then RPMHiAlarm.Value = RPMBand4.Value
                GaugeChanged = True
                NeedPreview = True
            End If
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
    End Sub
    ' This is the highest band and, as such, determines the Hi Alarm value
    Private Sub RPMBand5_Changed() Handles RPMBand5.Changed
        Try
            If Initialized Then
                If RPMBand5.Value > RPMMax.Value Then
                    ' A band 5 start above the max lifts the max to a higher hundred, and CInt
                    ' rounds rather than truncates. For example, 3060 gives 30.6 + 1 = 31.6, which
                    ' rounds to 32, so the max becomes 3200.
                    Dim temp As Integer = CInt((RPMBand5.Value / 100) + 1)
                    RPMMax.Value = temp * 100
                End If

                If RPMBand5.Value < RPMBand4.Value Then RPMBand4.Value = RPMBand5.Value
                If RPMBandCnt.Value = 5 Then RPMHiAlarm.Value = RPMBand5.Value
                GaugeChanged = True
                NeedPreview = True
            End If
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
    End Sub

#End Region

    ' GAUGE MAX
    Private Sub RPMMax_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPMMax.ValueChanged
        ' The max is kept on its increment. Because NumericUpDown raises ValueChanged only on an
        ' actual change, the reassignment raises this handler again only if rounding moved the
        ' value.
        GaugeChanged = True
        NeedPreview = True
        RPMMax.Value = RoundToStepValue(RPMMax.Value, RPMMax.Increment)
    End Sub
    Private Sub RPMMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPMMax.LostFocus
        ' This compares the displayed text with the value, so text typed but not yet committed
        ' still flags a change.
        If RPMMax.Text <> RPMMax.Value Then
            GaugeChanged = True
            NeedPreview = True
        End If
        RPMMax.Value = RoundToStepValue(RPMMax.Value, RPMMax.Increment)
    End Sub

    ' HIGH ALARM
    Private Sub RPMHiAlarm_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPMHiAlarm.ValueChanged
        GaugeChanged = True
        NeedPreview = True
        ' A high alarm above the max lifts the max to a higher hundred. For example, 3040 gives
        ' 30.4 + 1 = 31.4, which rounds to 31, so the max becomes 3100.
        If RPMHiAlarm.Value > RPMMax.Value Then RPMMax.Value = CInt((RPMHiAlarm.Value / 100) + 1) * 100
        RPMMax.Value = RoundToStepValue(RPMMax.Value, RPMMax.Increment)
    End Sub
    Private Sub RPMHiAlarm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPMHiAlarm.LostFocus
        If RPMHiAlarm.Text <> RPMHiAlarm.Value Then
            GaugeChanged = True
            NeedPreview = True
        End If
        RPMMax.Value = RoundToStepValue(RPMMax.Value, RPMMax.Increment)
    End Sub

    ' for RPM gauge (not using normal routine)
    Private Sub btnPreviewRPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewRPM.Click
        ' Sets the RPM decimal mode from the first band's start and then redraws the editor.
        Try
            ' The decimal setting for gauge 9 depends on whether RPMBand1 starts at 0 before the RPM
            ' gauge is refreshed.
            Dim DisplayCfg As DisplayCfgData = Globals.EDM.GetGauge(9).DispCfg
            If RPMBand1.Value = 0 Then
                ' A band 1 start of 0 selects dp_loc 24; any other start selects 16.
                DisplayCfg.dp_loc = 24
            Else
                DisplayCfg.dp_loc = 16
            End If
        Catch ex As Exception
        End Try
        RefreshRPM()
        ' The second call starts from the RPMBand1 and RPMMax values that the first call wrote
        ' back after tic adjustment.
        RefreshRPM()
        NeedPreview = False
    End Sub

    ''' <summary>
    ''' Replaces every annular on the dial's first scale with cnt lime-green rings at radius 0.8 to
    ''' 0.9, each spanning the current scale. Callers then overwrite each ring's start, stop and
    ''' colour.
    ''' </summary>
    Private Sub SetAnnularsCnt(ByRef ctl As AGauge.AGauge, ByVal cnt As Byte)
        Dim newAnnular As Common.Annular
        Dim currentMin As Double = ctl.Scales(0).MinValue
        Dim currentMax As Double = ctl.Scales(0).MaxValue
        ctl.Scales(0).Annulars.RemoveAll()
        For i As Byte = 0 To cnt - 1
            newAnnular = New Common.Annular()
            newAnnular.BackColor = Color.LimeGreen
            newAnnular.OuterRadius = 0.9
            newAnnular.InnerRadius = 0.8
            newAnnular.StartValue = currentMin
            newAnnular.StopValue = currentMax
            ctl.Scales(0).Annulars.Add(newAnnular)
        Next
    End Sub

    ''' <summary>
    ''' Loading and refreshing happen twice. The second load writes the table values again over
    ''' editors that the first refresh has already reshaped, and the second refresh redraws from
    ''' them.
    ''' </summary>
    Private Sub btnDefaultRPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultRPM.Click
        ' loads the floating limit table in memory
        LoadRPMDefaults()
        RefreshRPM()
        LoadRPMDefaults()
        RefreshRPM()
    End Sub

    Private Sub LoadRPMDefaults()
        Try
            ' The RPM dial uses display index 9, and RPMBand1 to RPMBand5 supply the band editors
            ' in order.
            LoadDialDefaults(9, RPMBandCnt, RPMMax, RPMHiAlarm, RPMBand1, RPMBand2, RPMBand3, RPMBand4, RPMBand5)
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the default limits and colours of the dial at display index disp_idx into its zoom
    ''' editors, in the order that keeps each value inside the editors' ranges.
    ''' </summary>
    Private Sub LoadDialDefaults(ByVal disp_idx As Byte, ByVal cnt As NumericUpDown, ByVal max As NumericUpDown, ByVal hi As NumericUpDown, ByVal ParamArray bands() As WizardPanel.LimitCtl)
        ' The gauge is fetched again after LoadGaugeDefaults so that its display configuration
        ' reflects the defaults.
        Dim g As Gauge = Globals.EDM.GetGauge(disp_idx)
        Globals.EDM.LoadGaugeDefaults(g.DispCfg.limit_idx)
        g = Globals.EDM.GetGauge(disp_idx)
        Dim l As LimitData = Globals.EDM.Limits(g.DispCfg.limit_idx)
        Dim places As Integer = IIf(g.DispCfg.dp_loc And GaugeMode.gmDecimalOne, 10, 1)
        ' The high alarm is set before the count because changing the count can raise
        ' RPMBandCnt_ValueChanged, which seeds bands from the high alarm. The loop below then
        ' overwrites those bands with the table values.
        max.Value = l(l.RangeCnt - 1) / places
        hi.Value = l(l.RangeCnt - 2) / places
        ' RangeCnt breakpoints give RangeCnt - 1 bands. With RangeCnt 4 there are 3 bands: bands 0
        ' to 2 start at l(0) to l(2), the high alarm is l(2), and the max is l(3). The bands array
        ' must have at least RangeCnt - 1 entries.
        cnt.Value = l.RangeCnt - 1
        For i As Integer = 0 To l.RangeCnt - 2
            bands(i).ColorValue = Globals.ColorLookup(g.DispCfg.colors(i))
            bands(i).Value = l(i) / places
        Next
        Globals.DbgOut(g.Label & " gauge defaults loaded")
    End Sub

    ''' <summary>
    ''' Accepts the RPM zoom edits into the RPM dial and the EDM's limits and colours, as
    ''' MapUnzoom_Click does for MAP.
    ''' </summary>
    Private Sub RPMUnzoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RPMUnzoom.Click
        ' Nothing is written back before the wizard is initialized.
        If Not Initialized Then Exit Sub
        Try
            Dim cnt As Integer = RPMGauge.Scales(0).Annulars.Count
            RPMZoom.SendToBack()
            GaugeArray.BringToFront()
            EnableNavigation(True)
            Dim g As DisplayCfgData = Globals.EDM.GetGauge(9).DispCfg
            With Globals.EDM.Limits(g.limit_idx)
                ' N annulars are stored as N + 1 breakpoints: each annular's start, followed by
                ' the last annular's stop. For example, with 3 annulars, RangeData(0) to
                ' RangeData(2) hold the starts and RangeData(3) holds annular 2's stop.
                .RangeCnt = cnt + 1
                For i As Integer = 0 To cnt - 1
                    .RangeData(i) = RPMGauge.Scales(0).Annulars(i).StartValue
                    ' Each colour is stored as its number from ColorNoLookup, narrowed to a Byte,
                    ' in the display configuration's colour slots.
                    g.colors(i) = CByte(Globals.ColorNoLookup(RPMGauge.Scales(0).Annulars(i).BackColor))
                Next
                .RangeData(cnt) = RPMGauge.Scales(0).Annulars(cnt - 1).StopValue
            End With
            ConfigureRPMGauge(g, Globals.EDM.Limits(g.limit_idx))
            AdjustAGaugeTics(RPM, g)
            ' The EDM is flagged as changed only when an edit was made in the zoom, and the dial
            ' is rebuilt either way.
            If GaugeChanged Then
                Globals.EDM.DisplayChanged = True
                Status = "RPM gauge changes accepted"
            End If
        Catch ex As Exception
            Globals.DbgOut(ex.ToString)
        End Try
    End Sub

    Private Sub ConfigureRPMGauge(ByVal dcfg As DisplayCfgData, ByVal lmt As LimitData)
        ConfigureAGauge(RPM, dcfg, lmt)
    End Sub

    ''' <summary>
    ''' A dial's scale, annulars, needle and caption from its display configuration and limits:
    ''' RangeCnt limits bound RangeCnt - 1 annulars.
    ''' </summary>
    Private Sub ConfigureAGauge(ByVal ctl As AGauge.AGauge, ByVal g As DisplayCfgData, ByVal l As LimitData)
        ' The limit table holds tenths when gmDecimalOne is set in dp_loc, so values are divided
        ' by 10.
        Dim places As Integer = IIf(g.dp_loc And GaugeMode.gmDecimalOne, 10, 1)
        ctl.Scales(0).MinValue = l(0) / places
        ' The scale spans the first to the last breakpoint, and annular i covers l(i) to l(i + 1)
        ' with colour slot i.
        ctl.Scales(0).MaxValue = l(l.RangeCnt - 1) / places
        SetAnnularsCnt(ctl, l.RangeCnt - 1)
        For i As Integer = 0 To l.RangeCnt - 2
            ctl.Scales(0).Annulars(i).StartValue = l(i) / places
            ctl.Scales(0).Annulars(i).StopValue = l(i + 1) / places
            ctl.Scales(0).Annulars(i).BackColor = Globals.ColorLookup(g.colors(i))
        Next
        ctl.Scales(0).Needles(0).Value = ctl.Scales(0).MinValue
        ' An empty label is filled from the limit's default label before it is shown as the
        ' caption.
        If g.label = "" Then g.label = Globals.GetLabel(g.limit_idx)
        ctl.Captions(0).Text = g.label
    End Sub

#End Region

#End Region

End Class
