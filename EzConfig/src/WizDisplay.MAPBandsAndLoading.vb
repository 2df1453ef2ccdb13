' Keeps the MAP band limits in ascending order and tied to the high alarm, and fills the primary
' gauge page from the EDM object's display and limit data. The band-count handler and bands 2 to 5
' act only once Initialized is set. The band handlers record edits in the shared GaugeChanged and
' NeedPreview flags, and the preview button clears NeedPreview after redrawing. LoadGaugeData
' first rebuilds the list of gauges that can still be chosen, for turbine or piston units. It then
' configures each displayed gauge, loading defaults into the EDM data when a gauge or its limits
' are missing, and reports through the wizard's status bar. Both defaults buttons reload display
' defaults, rerun LoadGaugeData and refresh the label table.
Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

    Public Enum GAUGE_COLORS
        TELVERIA_CLEAR = 192         ' Black and transparent; no actual color
        TELVERIA_GREEN = 193         ' Dark green
        TELVERIA_YELLOW = 194        ' Dark yellow
        TELVERIA_RED = 195           ' Dark red
        TELVERIA_WHITE = 196         ' White
        TELVERIA_BLUE = 197          ' Dark blue
    End Enum

    ''' <summary>
    ''' Gauge indexes as the gauges' Tags hold them: the array gauges 0 to 8, the EGT and CHT scales
    ''' 12 and 13 (their display indexes), and the turbine gauges from 32 (display index + 32).
    ''' </summary>
    Public Enum GaugeIX
        TANK1 = 0
        TANK2
        TANK3
        TANK4
        CMB
        CDV
        DISCRETES
        TAKEOFF_CFG
        ALARM_CFG
        ''' <summary>
        ''' Indexes 9 to 11 have no name here; LoadGaugeData handles 9 as the RPM gauge and 10 as
        ''' the MAP gauge by number.
        ''' </summary>
        EGT = 12
        CHT
        ''' <summary>
        ''' In turbine mode LoadGaugeData passes display index + 32, which is where these values
        ''' start.
        ''' </summary>
        TRIP_TOTAL0 = 32
        TRIP_TOTAL1
        TRIP_TOTAL2
        TRIP_TOTAL3
        TRIP_TOTAL4
        TRIP_TOTAL5
        TRIP_TOTAL6
        TRIP_TOTAL7
        TRIP_TOTAL8
        TRIP_TOTAL9
        TRIP_TOTAL10
        TRIP_TOTAL11
    End Enum

    ''' <summary>
    ''' Bits of DisplayCfgData.dp_loc: one decimal place, with the limits held in tenths.
    ''' </summary>
    Public Enum GaugeMode
        gmDecimalOne = DP_Flags.DP_BIT
    End Enum

    ''' <summary>
    ''' When the number of MAP bands changes, the new top band is set to MapHiAlarm. The band just
    ''' below is pulled to one under the alarm if it now sits above the top band. Example: count 4,
    ''' MapHiAlarm 30, band 3 at 32 gives band 4 = 30, then since 30 &lt; 32 band 3 becomes 29.
    ''' Exceptions are swallowed, so a failed assignment leaves the bands partly updated.
    ''' </summary>
    Private Sub MapBandCnt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapBandCnt.ValueChanged
        If Me.Initialized Then
            Try
                Select Case Me.MapBandCnt.Value
                    Case 5
                        Me.MAPBand5.Value() = CType(Me.MapHiAlarm.Value(), Double)
                        If Me.MAPBand5.Value < Me.MAPBand4.Value Then
                            Me.MAPBand4.Value() = Me.MapHiAlarm.Value - 1
                        End If
                    Case 4
                        Me.MAPBand4.Value() = CType(Me.MapHiAlarm.Value(), Double)
                        If Me.MAPBand4.Value < Me.MAPBand3.Value Then
                            Me.MAPBand3.Value() = Me.MapHiAlarm.Value - 1
                        End If
                    Case 3
                        Me.MAPBand3.Value() = CType(Me.MapHiAlarm.Value(), Double)
                        If Me.MAPBand3.Value < Me.MAPBand2.Value Then
                            Me.MAPBand2.Value() = Me.MapHiAlarm.Value - 1
                        End If
                    Case Else
                        ' Counts of 2 or less land here. Band 2 becomes the top band and is
                        ' enabled only when gauge 9's HighAlarmReqd is False.
                        Me.MAPBand2.Value() = CType(Me.MapHiAlarm.Value(), Double)
                        Me.MAPBand2.Enabled = Not EDM.Gauges(9).HighAlarmReqd
                End Select

                Me.GaugeChanged = True

                ' The band handlers only set NeedPreview, but a count change redraws the MAP gauge
                ' at once.
                Me.RefreshMAP()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This handler has no Initialized check and no exception handler, unlike the other band
    ''' handlers. It also runs during setup, and any error propagates out of the handler.
    ''' </summary>
    Private Sub MapBand1_Changed() Handles MAPBand1.Changed
        Me.GaugeChanged = True
        Me.NeedPreview = True
        ' Keeps band 1 at or below band 2 by raising band 2 rather than lowering band 1.
        If Me.MAPBand1.Value > Me.MAPBand2.Value Then Me.MAPBand2.Value = Me.MAPBand1.Value
        ' MapMin follows Band1, a separate member from MAPBand1, only when Band1.HighOrLowLimit is
        ' True; the value is converted to Decimal.
        If Me.Band1.HighOrLowLimit Then Me.MapMin.Value() = CDec(Me.Band1.Value)
    End Sub

    ''' <summary>
    ''' Bands 2 to 4 share one pattern. The edited band pushes the band above up and the band below
    ''' down, so the chain stays ascending. When it is the top band for the current MapBandCnt, its
    ''' value is copied into MapHiAlarm. Nothing happens while the band is beyond the active count.
    ''' </summary>
    Private Sub MapBand2_Changed() Handles MAPBand2.Changed
        If Me.Initialized Then
            Try
                If Me.MapBandCnt.Value > 1 Then
                    ' Example with count 3: setting band 2 to 45 while band 3 is 40 and band 1 is
                    ' 20 raises band 3 to 45. Band 1 is unchanged, and MapHiAlarm is untouched
                    ' because band 2 is not the top band.
                    If MAPBand2.Value > MAPBand3.Value Then
                        MAPBand3.Value = MAPBand2.Value()
                    End If
                    If MAPBand2.Value < MAPBand1.Value Then
                        MAPBand1.Value = MAPBand2.Value()
                    End If
                    If Me.MapBandCnt.Value = 2 Then
                        ' With two bands, band 2 is the top band, so the high alarm tracks it.
                        Me.MapHiAlarm.Value() = CDec(Me.MAPBand2.Value())
                    End If
                    Me.GaugeChanged = True
                    Me.NeedPreview = True
                End If
            Catch ex As Exception
            End Try
        End If         ' If Me.Initialized
    End Sub

    Private Sub MapBand3_Changed() Handles MAPBand3.Changed
        If Me.Initialized Then
            Try
                If Me.MapBandCnt.Value > 2 Then
                    If MAPBand3.Value > MAPBand4.Value Then
                        MAPBand4.Value = MAPBand3.Value()
                    End If
                    If MAPBand3.Value < MAPBand2.Value Then
                        MAPBand2.Value = MAPBand3.Value()
                    End If
                    If Me.MapBandCnt.Value = 3 Then
                        Me.MapHiAlarm.Value() = CDec(Me.MAPBand3.Value())
                    End If
                    Me.GaugeChanged = True
                    Me.NeedPreview = True
                End If
            Catch ex As Exception
            End Try
        End If ' If Me.Initialized
    End Sub

    Private Sub MapBand4_Changed() Handles MAPBand4.Changed
        If Me.Initialized Then
            Try
                If Me.MapBandCnt.Value > 3 Then
                    If MAPBand4.Value > MAPBand5.Value Then
                        MAPBand5.Value = MAPBand4.Value()
                    End If
                    If MAPBand4.Value < MAPBand3.Value Then
                        MAPBand3.Value = MAPBand4.Value()
                    End If
                    If Me.MapBandCnt.Value = 4 Then
                        Me.MapHiAlarm.Value() = CDec(Me.MAPBand4.Value())
                    End If
                    Me.GaugeChanged = True
                    Me.NeedPreview = True
                End If
            Catch ex As Exception
            End Try
        End If ' If Me.Initialized
    End Sub

    Private Sub MapBand5_Changed() Handles MAPBand5.Changed
        If Me.Initialized Then
            Try
                ' Band 5 is live only when all five bands are in use. It has no band above it, so
                ' instead of pushing upward it widens MapMax.
                If Me.MapBandCnt.Value = 5 Then
                    ' The gauge scale must reach the top band. MapMax is raised when band 5 goes
                    ' past it, but never beyond the NumericUpDown's Maximum.
                    If MAPBand5.Value > Me.MapMax.Value Then
                        Me.MapMax.Value() = Math.Min(CDec(Me.MAPBand5.Value()), Me.MapMax.Maximum)
                    End If

                    ' Lowers band 4 to keep the order when band 5 drops beneath it.
                    If MAPBand5.Value < MAPBand4.Value Then
                        MAPBand4.Value = MAPBand5.Value()
                    End If
                    If Me.MapBandCnt.Value = 5 Then
                        Me.MapHiAlarm.Value() = CDec(Me.MAPBand5.Value())
                    End If
                    Me.GaugeChanged = True
                    Me.NeedPreview = True
                End If
            Catch ex As Exception
            End Try
        End If ' If Me.Initialized
    End Sub

    ''' <summary>
    ''' Redraws the MAP gauge from the current band values and clears NeedPreview, which the band
    ''' handlers set.
    ''' </summary>
    Private Sub btnPreviewMAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewMAP.Click
        Me.RefreshMAP()
        Me.RefreshMAP()
        Me.NeedPreview = False
    End Sub

    ''' <summary>
    ''' Loads the EDM display defaults and rebuilds the page from them. OAT_Is_F is set after
    ''' LoadGaugeData, which reads it only on its Turbine_EDM branch.
    ''' </summary>
    Private Sub btnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaults.Click
        Dim g As Gauge

        Try
            EDM.LoadDfltDisplay()
            LoadGaugeData()
            EDM.Cfg.OAT_Is_F = True
            EDM.DisplayChanged = True
            DbgOut("Default Gauge Values Loaded" & Chr(13) & "===============================")
            ' Refreshes the label table and logs indexes 0 to 25, so EDM.Gauges and EDM.Labels
            ' must hold at least 26 entries. An exception stops the loop and is logged, leaving
            ' earlier labels already updated.
            For indx As Integer = 0 To 25
                g = EDM.Gauges(indx)
                EDM.Labels(indx) = GetLabel(indx)
                DbgOut(g.ToString)
            Next
        Catch ex As Exception
            DbgOut("btnDefaults_Click: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets OAT and EGT to °C and FPTransducer to 4 before LoadGaugeData, so the OAT caption it
    ''' writes on the turbine branch already shows °C.
    ''' </summary>
    Private Sub btnTurb_Defaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTurbineDefaults.Click
        Dim g As Gauge

        Try
            EDM.LoadDfltDisplay()
            EDM.Cfg.OAT_Is_F = False
            EDM.Cfg.EGT_Is_F = False        ' default is °C
            EDM.Cfg.FPTransducer = 4        ' default is MSP4003
            LoadGaugeData()
            EDM.DisplayChanged = True
            DbgOut("Default Gauge Values Loaded" & Chr(13) & "===============================")
            ' Walks indexes 0 to 27, two more than the piston defaults, with the same logging and
            ' the same partial update on error.
            For indx As Integer = 0 To 27
                g = EDM.Gauges(indx)
                EDM.Labels(indx) = GetLabel(indx)
                DbgOut(g.ToString)
            Next
        Catch ex As Exception
            DbgOut("btnTurbineDefaults_Click: " & ex.ToString)
        End Try
    End Sub         ' btnTurbineDefaults

    ''' <summary>
    ''' Reads and writes the parent wizard's status bar. The panel must sit directly in a Wizard;
    ''' otherwise the cast throws, or Parent is Nothing and the access throws.
    ''' </summary>
    Private Property Status() As String
        Get
            Dim wiz As Wizard = CType(Me.Parent, Wizard)
            Status = wiz.StatusBar1.Text
        End Get
        Set(ByVal Value As String)
            Dim wiz As Wizard = CType(Me.Parent, Wizard)
            wiz.StatusBar1.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Turbine mode removes only the first matching entry and logs when the name is absent. Piston
    ''' mode removes every matching entry and is silent when none is found. IndexOf matches whole
    ''' items, not prefixes.
    ''' </summary>
    Private Sub RemoveGaugeFromList(ByVal name As String)
        Dim idx As Integer
        If TurbineMode() Then       ' Turbine EDM
            idx = Me.lbTGauges.Items.IndexOf(name)
            If idx > -1 Then
                lbTGauges.Items.RemoveAt(idx)
            Else
                DbgOut(name & " not removed")
            End If
        Else                        ' Piston EDMs
            idx = Me.lbGauges.Items.IndexOf(name)
            If idx > -1 Then
                Do While idx > -1
                    lbGauges.Items.RemoveAt(idx)
                    idx = lbGauges.Items.IndexOf(name)
                Loop
            End If
        End If
    End Sub         ' RemoveGaugeFromList

    ''' <summary>
    ''' Runs in three stages. It rebuilds the selectable gauge list, then configures display indexes
    ''' 0 to lastgauge from EDM data. Finally it strips OAT from the list if a gauge shows it and
    ''' brings the right gauge array forward. Missing or unconfigured data is repaired by loading
    ''' defaults, so a call can change EDM data as well as the page.
    ''' </summary>
    Public Sub LoadGaugeData()
        Dim lastgauge As Integer = 13       ' Don't show "reserved" gauges
        Dim configerr As Boolean = False
        Dim dcfg As DisplayCfgData
        Dim lmt As LimitData
        Dim index As Integer

        ' The turbine list is the full TURB_LBL set minus names that are combined with other
        ' gauges or not offered here.
        If TurbineMode() Then       ' Ensure proper Primary gauges are listed for type of EDM
            Me.lbTGauges.Items.Clear()
            Me.lbTGauges.Items.AddRange(TURB_LBL)
            RemoveGaugeFromList("OAT")              ' combined with TIT
            RemoveGaugeFromList("ENDURNCE")         ' combined with FUEL REM
            RemoveGaugeFromList("FUEL REM")
            RemoveGaugeFromList("FUEL REQ")
            RemoveGaugeFromList("FUEL RES")
        Else
            lbGauges.Items.Clear()
            ' The piston base set depends first on the twin side, then on whether an auxiliary
            ' level input is enabled; otherwise the plain piston set is used.
            If EDM.Cfg.TwinLeft Then
                lbGauges.Items.AddRange(LEFT_TWIN_LBL)
            ElseIf EDM.Cfg.TwinRight Then
                lbGauges.Items.AddRange(RIGHT_TWIN_LBL)
            ElseIf EDM.Cfg.LVLL_Aux_Enable Or EDM.Cfg.LVLR_Aux_Enable Then    ' couldn't transfer fuel if no AUX tank!
                lbGauges.Items.AddRange(MAIN_AUX_PISTON_LBL)
            Else
                lbGauges.Items.AddRange(PISTON_LBL)
            End If

            ' With no main tanks, every main-tank name is dropped. With one main tank, all but
            ' MAIN are dropped, and with two or more, all are kept.
            Select Case EDM.MainTankCount
                Case 0
                    RemoveGaugeFromList("MAIN")
                    RemoveGaugeFromList("LEFT")
                    RemoveGaugeFromList("RIGHT")
                    RemoveGaugeFromList("FORWARD")
                    RemoveGaugeFromList("AFT")
                Case 1
                    RemoveGaugeFromList("LEFT")
                    RemoveGaugeFromList("RIGHT")
                    RemoveGaugeFromList("FORWARD")
                    RemoveGaugeFromList("AFT")
                Case Else
                    ' do nothing
            End Select

            If EDM.FullVersion >= 107880 Then   ' We have to check this until enough EDMs are updated
                Select Case EDM.AuxTankCount
                    Case 0
                        RemoveGaugeFromList("AUX")
                End Select
            End If

            ' CRB is added when enabled and absent, but with more than 6 cylinders it is removed
            ' again below.
            If Me.lbGauges.Items.IndexOf("CRB") < 0 And EDM.Cfg.CRB_Enable Then lbGauges.Items.Add("CRB")

            ' These names are removed in piston mode whatever was added above.
            RemoveGaugeFromList("HCHT")
            RemoveGaugeFromList("RPM")      ' combined with HP
            RemoveGaugeFromList("MAP")      ' combined with MP
            RemoveGaugeFromList("TIT")      ' combined with OAT
            RemoveGaugeFromList("HP")
            If EDM.Cylinders > 6 Then
                RemoveGaugeFromList("CDT")      ' combined with CHT
                RemoveGaugeFromList("CRB")      ' combined with CHT
            End If
        End If

        ' Model 950 leaves after the lists are rebuilt, so its gauges are not configured and the
        ' status bar is not updated.
        If EDM.ModelNumber = 950 Then
            Exit Sub        ' Model 950 doesn't have any Primary gauges to configure
        End If

        Try
            ' The first pass configures each display index. Each index has its own Try, so one
            ' failing gauge is reported and the loop continues.
            For index = 0 To lastgauge
                dcfg = Nothing
                Try
                    ' If reading the gauge throws, the user is told and the thread pauses one
                    ' second. Defaults for GaugeMap(index) are then loaded and the read is retried
                    ' once; a second failure falls to the outer handlers.
                    Try
                        dcfg = EDM.GetGauge(index).DispCfg
                    Catch ex As Exception
                        DbgOut("LoadGaugeData: " & ex.ToString)
                        Status = "Error loading gauge data for gauge " & CStr(index + 1)    ' Tell user what's happening
                        System.Threading.Thread.Sleep(1000)     ' we want them to see the message, so sleep for a bit
                        EDM.LoadGaugeDefaults(EDM.GaugeMap(index))     ' load Primary gauge data to host
                        dcfg = EDM.GetGauge(index).DispCfg
                    End Try
                    lmt = EDM.Limits(dcfg.limit_idx)
                    ' A limit with fewer than two range entries counts as unconfigured, so
                    ' defaults are loaded for that limit index and it is read again. The redline
                    ' code below reads RangeData(RangeCnt - 2), which needs RangeCnt of at least
                    ' 2.
                    If lmt.RangeCnt < 2 Then        ' if limit isn't configured for this gauge
                        EDM.LoadGaugeDefaults(dcfg.limit_idx)   ' load Primary gauge data to host
                        lmt = EDM.Limits(dcfg.limit_idx)
                    End If

                    If TurbineMode() Then           ' Turbine EDM
                        ' Turbine gauges are addressed at index + 32. The last argument is True
                        ' when OKtoChange returns False for the limit index, and Continue For
                        ' skips the piston cases.
                        ConfigureGauge(index + 32, dcfg, lmt, Not OKtoChange(dcfg.limit_idx))
                        Continue For
                    End If

                    Select Case index   ' Set up each gauge for Piston EDMs
                        Case 9
                            ConfigureRPMGauge(dcfg, lmt)                ' RPM
                            AdjustAGaugeTics(Me.RPM, dcfg)
                            ' The caption is white when OKtoChange(19) is True and red otherwise;
                            ' the MAP caption and TIT label below use 14 and 20 the same way.
                            Me.RPM.Captions.Item(0).Color = IIf(OKtoChange(19), Color.White, Color.Red)
                            Me.RPM.Visible = EDM.Cfg.RPM_Enable
                            ' A gauge configured here is taken out of the selectable list under
                            ' its own label.
                            If Not dcfg.label Is Nothing Then RemoveGaugeFromList(dcfg.label)
                        Case 10
                            ConfigureMAPGauge(dcfg, lmt)                ' MAP
                            AdjustAGaugeTics(Me.MAP, dcfg)
                            Me.MAP.Captions.Item(0).Color = IIf(OKtoChange(14), Color.White, Color.Red)
                            Me.MAP.Visible = EDM.Cfg.MAP_Enable
                            If Not dcfg.label Is Nothing Then RemoveGaugeFromList(dcfg.label)
                        Case 13                                         ' CHT
                            ConfigureGauge(index, dcfg, lmt, Not OKtoChange(dcfg.limit_idx))
                            ' The redline is the second-to-last range entry: with RangeCnt 4 it
                            ' shows RangeData(2).
                            lblCHTRedline.Text = CStr(lmt.RangeData(lmt.RangeCnt - 2))      ' Max limit range
                            If Not dcfg.label Is Nothing Then RemoveGaugeFromList(dcfg.label)
                        Case 12                                         ' EGT
                            ConfigureGauge(index, dcfg, lmt, Not OKtoChange(dcfg.limit_idx))
                            lblEGTRedline.Text = CStr(lmt.RangeData(lmt.RangeCnt - 2))      ' Max limit range
                            ' EGT also shows the first range entry as its minimum.
                            lblEGTMin.Text = CStr(lmt.RangeData(0))      ' Min limit range
                            lblTIT.Visible = EDM.Cfg.TIT1_Enable
                            lblTIT.ForeColor = IIf(OKtoChange(20), Color.White, Color.Red)
                            If Not dcfg.label Is Nothing Then RemoveGaugeFromList(dcfg.label)
                        Case Else                                       ' All else configured this way
                            ConfigureGauge(index, dcfg, lmt, Not OKtoChange(dcfg.limit_idx))
                            ' Indexes 0 to 8 are the array gauges, and each one's value, gauge and
                            ' NoGauge controls go to HideNoGauge.
                            Select Case index
                                Case 0
                                    HideNoGauge(dcfg, Me.Value0, Me.Gauge0, Me.NoGauge0)
                                Case 1
                                    HideNoGauge(dcfg, Me.Value1, Me.Gauge1, Me.NoGauge1)
                                Case 2
                                    HideNoGauge(dcfg, Me.Value2, Me.Gauge2, Me.NoGauge2)
                                Case 3
                                    HideNoGauge(dcfg, Me.Value3, Me.Gauge3, Me.NoGauge3)
                                Case 4
                                    HideNoGauge(dcfg, Me.Value4, Me.Gauge4, Me.NoGauge4)
                                Case 5
                                    HideNoGauge(dcfg, Me.Value5, Me.Gauge5, Me.NoGauge5)
                                Case 6
                                    HideNoGauge(dcfg, Me.Value6, Me.Gauge6, Me.NoGauge6)
                                Case 7
                                    HideNoGauge(dcfg, Me.Value7, Me.Gauge7, Me.NoGauge7)
                                Case 8
                                    HideNoGauge(dcfg, Me.Value8, Me.Gauge8, Me.NoGauge8)
                                Case Else
                                    ' this should never happen
                            End Select
                    End Select
                Catch ex As NullReferenceException
                    EDM.LoadGaugeDefaults(EDM.GaugeMap(index))     ' load Primary gauge data to host
                Catch ex As Exception
                    DbgOut("LoadGaugeData: " & ex.ToString)
                    If dcfg Is Nothing Then
                        Status = "Error loading gauge data for gauge " & CStr(index + 1)    ' Tell user what's happening
                    Else
                        Status = "Error loading gauge data for " & dcfg.label
                    End If
                    System.Threading.Thread.Sleep(1000)     ' we want them to see the message, so sleep for a bit
                End Try
            Next

            ' The second pass removes OAT from the list if any display index has data_idx 25.
            ' Errors here are ignored.
            For index = 0 To lastgauge
                dcfg = Nothing
                Try
                    Try
                        dcfg = EDM.GetGauge(index).DispCfg
                    Catch ex As Exception
                        DbgOut("LoadGaugeData: " & ex.ToString)
                        Status = "Error loading gauge data for gauge " & CStr(index + 1)    ' Tell user what's happening
                        System.Threading.Thread.Sleep(1000)     ' we want them to see the message, so sleep for a bit
                        EDM.LoadGaugeDefaults(EDM.GaugeMap(index))     ' load Primary gauge data to host
                        dcfg = EDM.GetGauge(index).DispCfg
                    End Try
                    Select Case dcfg.data_idx
                        Case 25     ' OAT
                            RemoveGaugeFromList("OAT")
                    End Select
                Catch ex As Exception
                End Try
            Next

            ' Turbine units show the turbine array, with the OAT caption unit taken from OAT_Is_F.
            If EDM.Cfg.Turbine_EDM Then
                Me.TurbineArray.BringToFront()
                If EDM.Cfg.OAT_Is_F Then
                    Me.lblOATGauge.Text = "OAT 0°F"
                Else
                    Me.lblOATGauge.Text = "OAT 0°C"
                End If
            Else
                ' The piston OAT label is visible only while "OAT" remains in the piston list.
                index = Me.lbGauges.Items.IndexOf("OAT")
                Me.lblOAT.Visible = index > -1
                Me.GaugeArray.BringToFront()
                ' The defaults button is hidden while the primary configuration is locked.
                If PrimaryCfgLocked() Then
                    Me.btnDefaults.Visible = False
                Else
                    Me.btnDefaults.Visible = True
                End If
            End If

            UpdateFQtyLabel()
            Status = "Gauge data loaded"
        Catch ex As Exception
            DbgOut("LoadGaugeData: " & ex.ToString)
            Status = "Error loading gauge data page"    ' Tell user what's happening
            System.Threading.Thread.Sleep(1000)        ' we want them to see the message, so sleep for a bit
        End Try
    End Sub         ' LoadGaugeData

    ''' <summary>
    ''' Maps a gauge's data_idx to its enable flag in EDM.Cfg. An index not listed, or an exception
    ''' while reading the flags, gives True. The argument is passed ByRef but never changed.
    ''' </summary>
    Private Function GaugeVisible(ByRef g As DisplayCfgData) As Boolean
        Try
            Select Case g.data_idx
                Case 0 ' Amps1
                    Return EDM.Cfg.Amp1_Enable
                Case 1 ' Volts1
                    Return EDM.Cfg.Bat1_Enable
                Case 2 ' CDT
                    Return EDM.Cfg.CDT_Enable
                Case 17 ' FuelF
                    Return EDM.Cfg.FuelF_Enable
                Case 18 ' FuelP
                    Return EDM.Cfg.FuelP_Enable
                Case 21 ' IAT
                    Return EDM.Cfg.IAT_Enable
                Case 22 ' LVLL
                    Return EDM.Cfg.LVLL_Enable
                Case 23 ' LVLR
                    Return EDM.Cfg.LVLR_Enable
                Case 24 ' MAP
                    Return EDM.Cfg.MAP_Enable
                Case 25 ' OAT
                    Return EDM.Cfg.OAT_Enable
                Case 26 ' OilT
                    Return EDM.Cfg.OilT_Enable
                Case 27 ' OilP
                    Return EDM.Cfg.OilP_Enable
                Case 29 ' TachS
                    Return EDM.Cfg.RPM_Enable
            End Select
        Catch ex As Exception
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Starts with the piston gauge array on top; LoadGaugeData brings the turbine array forward
    ''' for turbine units.
    ''' </summary>
    Private Sub WizDisplay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.GaugeArray.BringToFront()        ' show Primary gauges
    End Sub

    ''' <summary>
    ''' Marks every key press handled, so no typed character reaches a control whose KeyPress event
    ''' runs this.
    ''' </summary>
    Private Sub AmpsShunt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub

End Class
