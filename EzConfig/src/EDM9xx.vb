' Drives an engine monitor over a serial port through EDMComm.ComPort. It finds and opens the
' unit, reads its firmware version and configuration key, and reads the non-volatile block twice,
' keeping it only when both copies match. It then parses that block into calibration,
' configuration and fuel objects and reads the Hobbs counters and per-gauge labels, limits and
' display records. Property setters and the limit methods record edits in CfgDataChanged and
' DisplayChanged, and SaveAll writes the gauge data and the re-encoded block back, checking each
' write by reading it again. Replies pass through the shared response field, which SendCommand
' clears and GetResponse waits on and clears, so only one command can be outstanding at a time;
' the configuration can also be saved to and loaded from XML and binary display files.
Imports System.IO
Imports System.Threading
Imports System.Xml
Imports System.Xml.Serialization

Partial Public Class EDM9xx

    ''' <summary>
    ''' Sizes of the non-volatile block that Open reads, chosen by firmware major version 105, 106
    ''' or 107; from full version 107880 up, the 468-byte size replaces the 107 one.
    ''' </summary>
    Public Const V105_NVDATA_SIZE As Int16 = 180
    Public Const V106_NVDATA_SIZE As Int16 = 210
    Public Const V107_NVDATA_SIZE As Int16 = 268
    Public Const V107_880_NVDATA_SIZE As Int16 = 468

    ''' <summary>
    ''' Single-character replies to the "$?" mode query. EDMReady treats either one as a working
    ''' unit, and anything else, including an empty reply, as not ready.
    ''' </summary>
    Public Const Normal_Mode As String = "?"
    Public Const Calibration_Mode As String = "!"
    Public Const STX As Byte = 2
    Public Const ETX As Byte = 3

    ''' <summary>
    ''' Bound for the gauge, limit, label and map arrays below; each has 28 entries (upper index
    ''' GaugeMax - 1) and is addressed by limit index 0 to 27.
    ''' </summary>
    Public Const GaugeMax As Integer = 28

    ''' <summary>
    ''' Declared WithEvents so that Port_NewPacket and StatusOutHandler receive its NewPacket and
    ''' StatusOut events.
    ''' </summary>
    Private WithEvents Port As New EDMComm.ComPort
    Dim ascii As System.Text.Encoding = System.Text.Encoding.ASCII
    ''' <summary>
    ''' Shared reply buffer: Port_NewPacket fills it, SendCommand clears it before each command, and
    ''' GetResponse waits for it, returns it and clears it again, so a reply always belongs to the
    ''' command sent last.
    ''' </summary>
    Dim response As Byte()
    ''' <summary>
    ''' True while Open or ReadDcfFile is loading data. The CfgDataChanged and DisplayChanged
    ''' setters and m_Cfg_CfgChanged ignore every change while it is set, so loaded values are not
    ''' reported as edits.
    ''' </summary>
    Dim ReadingEDM As Boolean = False

    ''' <summary>
    ''' Starts True and is cleared by Open only after the unit has answered and its version is
    ''' accepted; most commands do nothing while it is True.
    ''' </summary>
    Dim m_offline As Boolean = True

    Dim m_status As String = "Initializing"
    Dim m_Progress As Int32 = 0
    Dim m_Open As Boolean = False
    Dim m_Mode As String
    Dim m_CfgChanged As Boolean = False
    Dim m_DisplayChanged As Boolean = False
    Dim m_VersionStr As String
    ''' <summary>
    ''' Filled by GetVersion from the "$V" reply. All five are reset to 0 first, so a keyword
    ''' missing from the reply reads as 0.
    ''' </summary>
    Dim m_Version, m_Build, m_Beta, m_DspVer, m_FFVer As Integer
    ''' <summary>
    ''' Number of display slots in use: 14 by default, and set to GaugeMax in Open for turbine
    ''' configurations. LoadDefaults copies this many map entries, and SaveGaugeCfg writes this many
    ''' display records.
    ''' </summary>
    Dim m_GaugeCnt As Integer = 14

    ''' <summary>
    ''' Raw non-volatile block as returned by ReadNV. CalData, CfgData and FuelData are parsed from
    ''' it, and WriteNV encodes the configuration back into this same array before sending it.
    ''' </summary>
    Dim NVDATA As Byte()
    Dim m_Cal As CalData
    Dim WithEvents m_Cfg As CfgData
    Dim m_Fuel As FuelData
    Dim m_EDM_Hobs As Decimal
    Dim m_Airframe_Hobs As Decimal
    Dim m_Engine_Hobs As Decimal

    ''' <summary>
    ''' This property and Engine_Data_Size return Integer fields through String properties, so the
    ''' numbers come back as their decimal text.
    ''' </summary>
    Public ReadOnly Property NVDATA_Size() As String
        Get
            Return m_NVDATA_SIZE
        End Get
    End Property

    Public ReadOnly Property Engine_Data_Size() As String
        Get
            Return m_DspTblLen
        End Get
    End Property

    Public ReadOnly Property Status() As String
        Get
            Return m_status
        End Get
    End Property

    Public ReadOnly Property IsOpen() As Boolean
        Get
            Return m_Open
        End Get
    End Property

    ''' <summary>
    ''' Raises CfgChanged only when the stored value actually flips, then stores the value. While
    ''' ReadingEDM is set, both steps are skipped and the old value stays.
    ''' </summary>
    Public Property CfgDataChanged() As Boolean
        Get
            Return m_CfgChanged
        End Get
        Set(ByVal changed As Boolean)
            If Not ReadingEDM Then
                If m_CfgChanged <> changed Then
                    RaiseEvent CfgChanged(changed)
                End If
                m_CfgChanged = changed
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raises the same CfgChanged event as CfgDataChanged, so a listener cannot tell which flag
    ''' moved. Code that assigns m_DisplayChanged directly changes the flag without raising any
    ''' event.
    ''' </summary>
    Public Property DisplayChanged() As Boolean
        Get
            Return m_DisplayChanged
        End Get
        Set(ByVal changed As Boolean)
            If Not ReadingEDM Then
                If m_DisplayChanged <> changed Then
                    RaiseEvent CfgChanged(changed)
                End If
                m_DisplayChanged = changed
            End If
        End Set
    End Property

    Public ReadOnly Property Version() As Integer
        Get
            Return m_Version
        End Get
    End Property

    ''' <summary>
    ''' Combines major version and build into one number for the build thresholds used throughout.
    ''' For example, version 107 with build 852 gives 107 × 1000 + 852 = 107852.
    ''' </summary>
    Public ReadOnly Property FullVersion() As Integer
        Get
            Return (m_Version * 1000) + m_Build
        End Get
    End Property

    Public ReadOnly Property BuildNo() As Integer
        Get
            Return m_Build
        End Get
    End Property

    Public ReadOnly Property BetaNo() As Integer
        Get
            Return m_Beta
        End Get
    End Property

    Public ReadOnly Property DspVersion() As Integer
        Get
            Return m_DspVer
        End Get
    End Property

    Public ReadOnly Property FFVersion() As Integer
        Get
            Return m_FFVer
        End Get
    End Property



    ''' <summary>
    ''' The blind flag is tested first, so it wins over the display and datastream flags. The
    ''' turbine flag matters only when one of those two flags is set.
    ''' </summary>
    Public ReadOnly Property ModelName() As String
        Get
            If m_Cfg.Blind_EDM_enable Then
                Return "EDM950"
            ElseIf (m_Cfg.TELVERIA_Datastream_Enable Or m_Cfg.LCD_enable) Then
                If m_Cfg.Turbine_EDM Then
                    Return "EDM930T"
                Else
                    Return "EDM930"
                End If
            Else
                Return "EDM900"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the same branch order as ModelName. PartNumber chooses its letter from these numbers.
    ''' </summary>
    Public ReadOnly Property ModelNumber() As Integer
        Get
            If m_Cfg.Blind_EDM_enable Then
                Return 950
            ElseIf (m_Cfg.TELVERIA_Datastream_Enable Or m_Cfg.LCD_enable) Then
                If m_Cfg.Turbine_EDM Then
                    Return 931
                Else
                    Return 930
                End If
            Else
                Return 900
            End If
        End Get
    End Property

    Public ReadOnly Property SerialNumber() As Integer
        Get
            Return m_Cal.ser_num
        End Get
    End Property

    Public ReadOnly Property EDM_HOBS() As Decimal
        Get
            Return m_EDM_Hobs
        End Get
    End Property

    ''' <summary>
    ''' Stores the new value, writes it to the unit with selector "1", then reads all three counters
    ''' back, so the getter afterwards shows what the unit reports. When offline, both calls do
    ''' nothing and the stored value stays.
    ''' </summary>
    Public Property Airframe_HOBS() As Decimal
        Get
            Return m_Airframe_Hobs
        End Get
        Set(ByVal Value As Decimal)
            m_Airframe_Hobs = Value
            WriteHobsData(Value, "1")
            ReadHobsData()
            StatusOut("Airframe Hobbs changed")
        End Set
    End Property

    ''' <summary>
    ''' Same sequence as Airframe_HOBS, using selector "2".
    ''' </summary>
    Public Property Engine_HOBS() As Decimal
        Get
            Return m_Engine_Hobs
        End Get
        Set(ByVal value As Decimal)
            m_Engine_Hobs = value
            WriteHobsData(value, "2")
            ReadHobsData()
            StatusOut("Engine Hobbs changed")
        End Set
    End Property

    Public ReadOnly Property Cfg() As CfgData
        Get
            Return m_Cfg
        End Get
    End Property

    Public ReadOnly Property Cal() As CalData
        Get
            Return m_Cal
        End Get
    End Property

    Public ReadOnly Property Fuel() As FuelData
        Get
            Return m_Fuel
        End Get
    End Property

    Public ReadOnly Property Labels() As String()
        Get
            Return m_Labels
        End Get
    End Property

    ''' <summary>
    ''' Ranges from 0 to 4, one for each enabled level channel counted by MainTankCount and
    ''' AuxTankCount.
    ''' </summary>
    Public ReadOnly Property FuelTankCnt() As Integer
        Get
            Return MainTankCount + AuxTankCount
        End Get
    End Property

#Region "Calculated properties"
    ''' <summary>
    ''' Labels and limit tables, indexed by limit index like m_Gauges.
    ''' </summary>
    Dim m_Labels(GaugeMax - 1) As String
    Dim m_Limits(GaugeMax - 1) As LimitData


    ''' <summary>
    ''' Divides by the source multiplier and multiplies by the target one. For example, 100 from
    ''' index 0 to index 2 gives 100 × 0.37854 = 37.854, and converting back gives 37.854 / 0.37854
    ''' = 100. Zero returns 0 at once, and an index outside 0 to 4 throws IndexOutOfRangeException.
    ''' </summary>
    Private Function ConvertUnits(ByVal value As Int32, ByVal from_units As Int32, ByVal to_units As Int32) As Double
        Dim multipliers() As Double = New Double() {1, 0.580999, 0.37854, 0.263537, 0.671}
        Dim conv_val As Double = value

        If value = 0 Then Return 0

        ' Index 0 is skipped because its multiplier is 1, so dividing would not change the value.
        If from_units > 0 Then conv_val = value / multipliers(from_units)

        Return conv_val * multipliers(to_units)
    End Function

    ''' <summary>
    ''' Converts every point of the table in place. The Double result is narrowed to whatever type
    ''' the LimitData indexer takes.
    ''' </summary>
    Private Sub ConvertRangeData(ByVal l As LimitData, ByVal from_units As Int32, ByVal to_units As Int32)
        For idx As Int32 = 0 To l.RangeCnt - 1
            l(idx) = ConvertUnits(l(idx), from_units, to_units)
        Next
    End Sub

    ''' <summary>
    ''' Converts a fuel gauge's limits to other fuel units. Index 0 values are held in tenths and
    ''' the others whole, which the ConvertUnits multipliers already allow for, so the decimal bit
    ''' of dp_loc follows the new index. The unit text becomes the new fuel flow, MPG_Strs or
    ''' quantity unit; FuelUnitsIndex then gives the MPG gauge its own label and flags. A gauge
    ''' that is not one of the fuel gauges FuelUnitsIndex lists is left as it is.
    ''' </summary>
    Private Sub ConvertGaugeUnits(ByVal g As Gauge, ByVal from_units As Int32, ByVal to_units As Int32)
        ' The index lists hold the same numbers as the Gauges positions that FuelUnitsIndex passes
        ' in, one list for the turbine layout and one for the piston layout.
        Dim ff_idx As Integer = IIf(TurbineMode(), TURB_DATA.FUEL_FLOW_IDX, MFD_MAP_IDX.FF_MAP_IDX)
        Dim mpg_idx As Integer = IIf(TurbineMode(), TURB_DATA.MPG_IDX, MFD_MAP_IDX.MPG_MAP_IDX)
        Dim fuel_idx() As Integer = IIf(TurbineMode(), New Integer() {3, 6, 7, 8, 15, 16, 17, 19}, New Integer() {7, 12, 13, 18, 21, 23, 24, 25})

        ' The test uses the gauge's own limit_idx, not its position in Gauges, so a record whose
        ' limit index is not in the list is left untouched.
        If Array.IndexOf(fuel_idx, CInt(g.DispCfg.limit_idx)) < 0 Then Return
        ConvertRangeData(m_Limits(g.DispCfg.limit_idx), from_units, to_units)
        ' Only bit 0 of dp_loc changes; the other bits are kept. For example, dp_loc 8 converted
        ' to index 0 becomes 9, and 9 converted to index 2 becomes 8.
        g.DispCfg.dp_loc = (g.DispCfg.dp_loc And &HFE) Or IIf(to_units = 0, 1, 0)
        ' The flow gauge gets flow units, the MPG gauge gets MPG_Strs text, and every other listed
        ' gauge gets quantity units.
        g.DispCfg.SetUnits(IIf(g.DispCfg.limit_idx = ff_idx, FuelFlowUnits(to_units), IIf(g.DispCfg.limit_idx = mpg_idx, Globals.MPG_Strs(to_units), FuelUnits(to_units))))
    End Sub

    ''' <summary>
    ''' Keeps the two tank level gauges' full scale at the tank sizes, in gauge units (tenths for
    ''' index 0). With an aux tank, or a single main tank, they show the main and aux tanks; two main
    ''' tanks alone split the main size. A low alarm point above the new top is brought down to it.
    ''' </summary>
    Private Sub EnforceTankSizes()
        ' Tank sizes are stored in whole units, while gauge points for index 0 are in tenths,
        ' hence the factor of 10 only for that index.
        Dim mult As Integer = IIf(m_Cfg.units_idx > 0, 1, 10)
        Dim lft, rht As Integer
        Dim sizes() As Integer

        If TurbineMode() Then
            lft = TURB_DATA.LVL_LFT_IDX
            rht = TURB_DATA.LVL_RHT_IDX
        Else
            lft = MFD_MAP_IDX.LTL_MAP_IDX
            rht = MFD_MAP_IDX.RTL_MAP_IDX
        End If
        If AuxTankCount > 0 Or MainTankCount < 2 Then
            ' Example for index 0: main 60 and aux 20 give tops of 600 and 200. With two main
            ' tanks and no aux, a main size of 60 gives 300 on each side.
            sizes = New Integer() {m_Cfg.main_tank * mult, m_Cfg.aux_tank * mult}
        Else
            ' VB's / operator yields a Double, which is rounded half to even when stored as
            ' Integer. For example, with index 1 and a main size of 75, each side gets 37.5, which
            ' becomes 38.
            sizes = New Integer() {m_Cfg.main_tank * mult / 2, m_Cfg.main_tank * mult / 2}
        End If

        For Each idx As Integer In New Integer() {lft, rht}
            Dim l As LimitData = m_Limits(idx)
            ' The left gauge takes the first size and the right gauge the second.
            Dim top As Integer = sizes(IIf(idx = lft, 0, 1))
            ' Skipped cases are: no limit table, a zero or negative size (such as an aux tank of
            ' 0), or a size too large for a Short. Or does not short-circuit, but none of these
            ' terms uses l's members.
            If l Is Nothing Or top <= 0 Or top > Short.MaxValue Then Continue For
            If l(l.RangeCnt - 1) <> top Then
                l(l.RangeCnt - 1) = top
                If l.RangeCnt > 2 AndAlso l(1) > top Then l(1) = top
                ' Setting the property raises CfgChanged unless ReadingEDM is set.
                DisplayChanged = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' The setter acts only when the value differs from the current one and the user answers Yes;
    ''' declining changes nothing.
    ''' </summary>
    Public Property FuelUnitsIndex() As Int32
        Get
            Return m_Cfg.units_idx
        End Get
        Set(ByVal Value As Int32)
            If Value <> m_Cfg.units_idx Then
                Dim FuelUnitsStr() As String = New String() {"gallons", "pounds", "liters", "kilograms"}
                If MessageBox.Show("Would you like to convert all gauge values to " & FuelUnitsStr(Value) & "?", "Ready to switch from " & FuelUnitsStr(m_Cfg.units_idx) & " to " & FuelUnitsStr(Value), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Try
                        If Value > -1 And Value < 4 Then
                            Dim idx As Int32
                            ' Both flags are set before any value is touched, so a conversion that
                            ' fails partway still leaves the data marked as changed.
                            CfgDataChanged = True
                            DisplayChanged = True


                            ' Tank sizes are rescaled by 10 when leaving or entering index 0. For
                            ' example, 500 converted into index 0 is 500 / 0.580999 ≈ 860.6, then
                            ' / 10 → 86.
                            ' Both sizes are stored directly, so EnforceTankSizes does not run
                            ' before units_idx changes; the level gauges are converted below.
                            If m_Cfg.units_idx = 0 Then 'From gallons
                                m_Cfg.main_tank = ConvertUnits(MainTankSize * 10, m_Cfg.units_idx, Value)
                                m_Cfg.aux_tank = ConvertUnits(m_Cfg.aux_tank * 10, m_Cfg.units_idx, Value)
                            ElseIf Value = 0 Then 'To Gallons
                                m_Cfg.main_tank = ConvertUnits(MainTankSize, m_Cfg.units_idx, Value) / 10
                                m_Cfg.aux_tank = ConvertUnits(m_Cfg.aux_tank, m_Cfg.units_idx, Value) / 10
                            Else 'other units
                                m_Cfg.main_tank = ConvertUnits(MainTankSize, m_Cfg.units_idx, Value)
                                m_Cfg.aux_tank = ConvertUnits(m_Cfg.aux_tank, m_Cfg.units_idx, Value)
                            End If
                            Globals.EDM.Cfg.LowLVLLAlarm = ConvertUnits(Globals.EDM.Cfg.LowLVLLAlarm, m_Cfg.units_idx, Value)
                            Globals.EDM.Cfg.LowLVLRAlarm = ConvertUnits(Globals.EDM.Cfg.LowLVLRAlarm, m_Cfg.units_idx, Value)

                            ' Only the first five level calibration points per tank are converted,
                            ' and empty entries are skipped.
                            ' The points are whole units, as the page shows them, so like the tank
                            ' sizes they are rescaled by 10 when leaving or entering index 0.
                            Dim pre As Integer = IIf(m_Cfg.units_idx = 0, 10, 1)
                            Dim post As Integer = IIf(Value = 0, 10, 1)
                            ' Example: a point of 20 at index 0 converted to index 2 becomes
                            ' CInt(20 × 10) = 200, then 200 × 0.37854 = 75.708, kept as Decimal.
                            ' Converting back to index 0 gives CInt(75.708) = 76, then 76 /
                            ' 0.37854 ≈ 200.77, then / 10 ≈ 20.08, so repeated round trips drift
                            ' slightly.
                            For idx = 0 To 4
                                If m_Cfg.lvl_rht(idx) IsNot Nothing Then m_Cfg.lvl_rht(idx).val = CDec(ConvertUnits(CInt(m_Cfg.lvl_rht(idx).val * pre), m_Cfg.units_idx, Value) / post)
                                If m_Cfg.lvl_lft(idx) IsNot Nothing Then m_Cfg.lvl_lft(idx).val = CDec(ConvertUnits(CInt(m_Cfg.lvl_lft(idx).val * pre), m_Cfg.units_idx, Value) / post)
                                If m_Cfg.lvl_lft_aux(idx) IsNot Nothing Then m_Cfg.lvl_lft_aux(idx).val = CDec(ConvertUnits(CInt(m_Cfg.lvl_lft_aux(idx).val * pre), m_Cfg.units_idx, Value) / post)
                                If m_Cfg.lvl_rht_aux(idx) IsNot Nothing Then m_Cfg.lvl_rht_aux(idx).val = CDec(ConvertUnits(CInt(m_Cfg.lvl_rht_aux(idx).val * pre), m_Cfg.units_idx, Value) / post)
                            Next
                            ' These positions equal the numbers in the fuel_idx lists of
                            ' ConvertGaugeUnits, because Gauges is indexed by limit index.
                            If TurbineMode() Then
                                ConvertGaugeUnits(Gauges(3), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(6), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(7), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(19), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(15), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(16), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(17), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(8), m_Cfg.units_idx, Value)
                                Gauges(8).Label = Globals.MPG_Strs(Value)
                                Gauges(8).DispCfg.SetUnits(Globals.MPG_Strs(Value))
                                ' dp_loc is forced to 9 whatever the target units, replacing the
                                ' bit 0 choice that ConvertGaugeUnits just made.
                                Gauges(8).DispCfg.dp_loc = 9
                            Else
                                ConvertGaugeUnits(Gauges(7), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(12), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(13), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(21), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(18), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(24), m_Cfg.units_idx, Value)
                                ConvertGaugeUnits(Gauges(25), m_Cfg.units_idx, Value)

                                ConvertGaugeUnits(Gauges(23), m_Cfg.units_idx, Value)
                                Gauges(23).Label = Globals.MPG_Strs(Value)
                                Gauges(23).DispCfg.SetUnits(Globals.MPG_Strs(Value))
                                ' Same override for the piston MPG gauge.
                                Gauges(23).DispCfg.dp_loc = 9
                            End If
                            ' Assigned directly, so no event is raised here; the DisplayChanged
                            ' property already raised one above.
                            m_DisplayChanged = True
                            MessageBox.Show("Conversion complete", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Stored last because every conversion above reads units_idx as the
                            ' source units. If an exception occurs before this line, units_idx
                            ' keeps its old value while values already converted stay converted.
                            m_Cfg.units_idx = Value
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Conversion failed!")
                    End Try
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property FuelUnits() As String
        Get
            Return FuelUnits(m_Cfg.units_idx)
        End Get
    End Property

    ''' <summary>
    ''' An index outside 0 to 3 gives "???" rather than throwing; FuelFlowUnits follows the same
    ''' rule.
    ''' </summary>
    Public ReadOnly Property FuelUnits(ByVal unit_idx As Int32) As String
        Get
            Dim FuelUnitsStr() As String = New String() {"GAL", "LBS", "LTR", "KGS"}
            If unit_idx > -1 And unit_idx < 4 Then Return FuelUnitsStr(unit_idx)
            Return "???"
        End Get
    End Property

    Public ReadOnly Property FuelFlowUnits(ByVal unit_idx As Int32) As String
        Get
            Dim FuelUnitsStr() As String = New String() {"GPH", "PPH", "LPH", "KGH"}
            If unit_idx > -1 And unit_idx < 4 Then Return FuelUnitsStr(unit_idx)
            Return "???"
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the stored size unchanged. The setter ignores an equal value; otherwise
    ''' it stores the value, recomputes the level gauges' full scale through EnforceTankSizes, and
    ''' marks the configuration changed. AuxTankSize works the same way.
    ''' </summary>
    Public Property MainTankSize() As Integer
        Get
            Dim m As Integer = IIf(Globals.EDM.Cfg.units_idx > 0, 1, 10)
            Return m_Cfg.main_tank
        End Get
        Set(ByVal Value As Integer)
            If m_Cfg.main_tank <> Value Then
                m_Cfg.main_tank = Value
                EnforceTankSizes()
                CfgDataChanged = True
            End If
        End Set
    End Property

    Public Property AuxTankSize() As Integer
        Get
            Dim m As Integer = IIf(Globals.EDM.Cfg.units_idx > 0, 1, 10)
            Return m_Cfg.aux_tank
        End Get
        Set(ByVal Value As Integer)
            If m_Cfg.aux_tank <> Value Then
                m_Cfg.aux_tank = Value
                EnforceTankSizes()
                CfgDataChanged = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Counts the enabled main level channels, from 0 to 2. EnforceTankSizes uses this count to
    ''' decide whether one main size is split over both level gauges.
    ''' </summary>
    Public ReadOnly Property MainTankCount() As Integer
        Get
            Dim cnt As Integer = 0

            If m_Cfg.LVLL_Enable Then cnt += 1
            If m_Cfg.LVLR_Enable Then cnt += 1

            Return cnt
        End Get
    End Property

    Public ReadOnly Property AuxTankCount() As Integer
        Get
            Dim cnt As Integer = 0

            If m_Cfg.LVLL_Aux_Enable Then cnt += 1
            If m_Cfg.LVLR_Aux_Enable Then cnt += 1

            Return cnt
        End Get
    End Property

    Public Property NeedFuelTable() As Boolean
        Get
            Return m_NeedFuelTbl
        End Get

        Set(ByVal value As Boolean)
            m_NeedFuelTbl = value
        End Set
    End Property

    ''' <summary>
    ''' A primary configuration is refused with a message and the flag is left unchanged, because
    ''' Exit Property skips the final assignment. Otherwise the flag is stored even if the user
    ''' declines the conversion or a gauge conversion throws; only the scales depend on the answer.
    ''' </summary>
    Public Property EGT_in_F() As Boolean
        Get
            Return m_Cfg.EGT_Is_F
        End Get
        Set(ByVal Value As Boolean)
            Dim g As Gauge

            Try
                If Value <> m_Cfg.EGT_Is_F Then
                    If m_Cfg.IsPrimary Then
                        MessageBox.Show("Function unavailable on primary configurations", "Engine temperature change", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Property
                    End If
                    ' The prompt names the scale opposite to the current flag, which is the scale
                    ' the gauges will be converted to.
                    If MessageBox.Show("Do you want to change engine gauge markings and scales to " & IIf(m_Cfg.EGT_Is_F, "Celsius", "Farenheit") & "?", "Engine temperature change", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        For Each g In Gauges
                            ConvertEngineTempScale(g, Value)
                        Next
                        m_DisplayChanged = True
                    End If
                End If
            Catch ex As Exception
            End Try
            m_Cfg.EGT_Is_F = Value
        End Set
    End Property

    ''' <summary>
    ''' m_Gauges is indexed by limit index, and m_GaugeMap maps a display slot to a limit index.
    ''' m_DspTbl holds the display table read from or written to the unit, m_DspTblLen bytes long.
    ''' </summary>
    Dim m_Gauges(GaugeMax - 1) As Gauge
    Dim m_GaugeMap(GaugeMax - 1) As Byte
    Dim m_DspTbl() As Byte
    Dim m_DspTblLen As Integer = 40

    Public ReadOnly Property Gauges() As Gauge()
        Get
            Return m_Gauges
        End Get
    End Property

    Public ReadOnly Property GaugeMap() As Byte()
        Get
            Return m_GaugeMap
        End Get
    End Property

    Public ReadOnly Property Limits() As LimitData()
        Get
            Return m_Limits
        End Get
    End Property

    ''' <summary>
    ''' Returns the highest cylinder from 6 to 9 whose CHT or EGT channel is enabled, or 4 if none
    ''' is. The checks run upward, so the last true one wins; for example, CHT 6 and EGT 7 enabled
    ''' gives 7. A count of 5 is never reported.
    ''' </summary>
    Public Property Cylinders() As Integer
        Get
            Cylinders = 4

            If Cfg.CHT_Enabled(6) Or Cfg.EGT_Enabled(6) Then Cylinders = 6
            If Cfg.CHT_Enabled(7) Or Cfg.EGT_Enabled(7) Then Cylinders = 7
            If Cfg.CHT_Enabled(8) Or Cfg.EGT_Enabled(8) Then Cylinders = 8
            If Cfg.CHT_Enabled(9) Or Cfg.EGT_Enabled(9) Then Cylinders = 9
            Return Cylinders
        End Get
        Set(ByVal Value As Integer)
            ' Clears cylinders 5 to 9, then enables cylinders 1 through Value. For example, 6
            ' clears 5 to 9 and then enables 1 to 6, leaving 7 to 9 off.
            Dim cyl_cnt As Integer = Value And &HF
            Dim idx As Integer

            For idx = 5 To 9
                Globals.EDM.Cfg.CHT_Enabled(idx) = False
                Globals.EDM.Cfg.EGT_Enabled(idx) = False
            Next

            For idx = 1 To Value
                Globals.EDM.Cfg.CHT_Enabled(idx) = True
                Globals.EDM.Cfg.EGT_Enabled(idx) = True
            Next

        End Set
    End Property

    ''' <summary>
    ''' The getter turns spaces into underscores and returns "" if reading the tail number throws,
    ''' as when it is Nothing. The setter ignores empty text and stores the value upper-cased with
    ''' the same substitution.
    ''' </summary>
    Public Property TailNumber() As String
        Get
            Try
                Dim s As String = m_Cfg.tail_no.Replace(" ", "_")
                Return s
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            If Value.Length > 0 Then
                CfgDataChanged = True
                DbgOut("Cfg changed in TailNumber")
                m_Cfg.tail_no = Value.ToUpper.Replace(" ", "_")
            End If
        End Set
    End Property

    Public Property Offline() As Boolean
        Get
            Return m_offline
        End Get
        Set(ByVal Value As Boolean)
            m_offline = Value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' CfgChanged is raised by both change-flag setters, StatusChanged by MyStatus, and
    ''' ProgressBarChanged by ProgressBarValue.
    ''' </summary>
    Public Event CfgChanged(ByVal changed As Boolean)

    Public Event StatusChanged(ByVal status As String)
    Public Event ProgressBarChanged(ByVal value As Integer)  '0 to 100, for progress bar

    ''' <summary>
    ''' Default gauges are loaded first. LoadGaugeDefault sets DisplayChanged, so both flags are
    ''' cleared afterwards and a new object starts with nothing to save.
    ''' </summary>
    Sub New()
        LoadDfltDisplay()
        m_DisplayChanged = False
        CfgDataChanged = False
    End Sub

    ''' <summary>
    ''' Waits up to 2 seconds for the port, then sends the mode query and waits up to 2 seconds more
    ''' for the answer. The reply is kept in m_Mode.
    ''' </summary>
    Public Function EDMReady() As Boolean
        If Port.Ready(2) Then
            m_Mode = GetMode(2)
            If m_Mode = Normal_Mode Or m_Mode = Calibration_Mode Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Tries COM1 to COM16 in turn at the given rate. It returns the first port whose unit answers
    ''' the mode query, after closing that port and pausing a second; "" means no port answered. A
    ''' port that throws is closed and skipped.
    ''' </summary>
    Public Function FindEDM(ByVal BaudRate As Int32) As String
        Dim com As Int32

        MyStatus = "Searching for EDM"

        For com = 1 To 16
            Port.Name = "COM" & com
            Port.BaudRate = BaudRate
            MyStatus = "Checking for EDM on " & Port.Name
            Try
                m_Open = Port.Open
                If m_Open Then
                    If EDMReady() Then
                        MyStatus = "EDM found on " & Port.Name
                        Port.Close()
                        Thread.Sleep(1000)
                        Return Port.Name
                    End If
                    MyStatus = "EDM not found"
                    Port.Close()
                End If
            Catch ex As Exception
                Try
                    Port.Close()
                Catch
                End Try
            End Try
        Next
        Return ""
    End Function


    ''' <summary>
    ''' Prints the block 16 bytes per row, each row prefixed with the hex offset of its first byte.
    ''' After 16 bytes the next row starts "10: ", and after 256 bytes it starts "100: ".
    ''' </summary>
    Private Sub DumpNVData()
        Dim idx As Integer
        Dim dbgstr As String
        Try
            dbgstr = "00: "
            DbgOut("    00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E 0F")
            DbgOut("---------------------------------------------------")

            For idx = 1 To NVDATA.Length
                dbgstr = dbgstr & NVDATA(idx - 1).ToString("X2") & " "
                If (idx Mod 16) = 0 Then
                    DbgOut(dbgstr)
                    dbgstr = idx.ToString("X2") & ": "
                End If
            Next
            DbgOut(dbgstr)
            DbgOut("")
        Catch ex As Exception
            DbgOut("DumpNVData() failed")
        End Try
    End Sub

    ''' <summary>
    ''' Default block size. Open replaces it according to the firmware version before reading.
    ''' </summary>
    Private m_NVDATA_SIZE As Int32 = 180

    ''' <summary>
    ''' Opens the port, checks that the unit answers, reads its version and configuration key,
    ''' optionally sets the serial number and resets the unit. It then reads the non-volatile block,
    ''' the Hobbs counters and the gauge data. Each failure sets a status text naming the step,
    ''' clears ReadingEDM and returns False.
    ''' </summary>
    Public Function Open(ByVal PortName As String, ByVal BaudRate As Int32, Optional ByVal DoReset As Boolean = True) As Boolean
        Try
            ' Set for the whole load so that changes made while parsing don't count as edits;
            ' every return path below clears it again.
            ReadingEDM = True
            m_offline = True
            If PortName.StartsWith("COM") Then
                Port.Name = PortName
                Port.BaudRate = BaudRate
                MyStatus = "Opening " & Port.Name
                ProgressBarValue = 0
                m_Open = Port.Open
                If m_Open Then
                    Dim start_value As Integer
                    Dim timeout_time As DateTime

                    ProgressBarValue = 5
                    Thread.Sleep(100)
                    ' timeout_time is taken once here, so the reset wait below allows 60 seconds
                    ' counted from this moment, not from the reset.
                    If EDMReady() Then
                        timeout_time = Now
                        Try
                            Thread.Sleep(100)
                            GetVersion()

                            ' A DebugLevel bit suppresses this prompt. Answering No ends the open
                            ' with False.
                            If m_Beta > 0 And ((My.Settings.DebugLevel And DEBUG_FLAGS.NO_BETA_WARNING) = 0) Then
                                If MessageBox.Show("This EDM contains Beta firmware and should not be used for flight.  Continue?", "Beta Firmware Detected", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                    ReadingEDM = False
                                    Return False
                                End If
                            End If

                            ' The configuration key is read only above build 107775. Above 107827
                            ' the reply is four bytes, otherwise three; for example, full version
                            ' 107830 expects 4.
                            If FullVersion > 107775 Then
                                start_value = IIf(FullVersion > 107827, 4, 3)
                                If Not SendCommand("$J", start_value) Then
                                    GoTo BuildDefault
                                End If

                                Dim str As String = GetStringResponse()
                                ' Val reads the leading number from the last two characters, so
                                ' text with no leading digits yields 0.
                                PrimaryKey = Val(str.Substring(str.Length - 2))
                                ' In AutoLoad mode CfgKeyType is left as it was.
                                If Not AutoLoad Then
                                    If PrimaryKey <> PRIMARY_VAL.NON_PRIMARY Then CfgKeyType = KEY_TYPE.PRIMARY

                                    ' On these builds the last character alone decides the key
                                    ' type, overriding the PRIMARY choice just above; any other
                                    ' character gives NONE.
                                    If FullVersion > 107827 Then
                                        Dim key_str As String = str.Substring(str.Length - 1)
                                        If key_str = "P" Then
                                            CfgKeyType = KEY_TYPE.PRIMARY
                                        ElseIf key_str = "T" Then
                                            CfgKeyType = KEY_TYPE.TSO_ONLY
                                        ElseIf key_str = "E" Then
                                            CfgKeyType = KEY_TYPE.EXPERIMENTAL
                                        Else
                                            CfgKeyType = KEY_TYPE.NONE
                                        End If
                                    End If

                                    If (My.Settings.DebugLevel And DEBUG_FLAGS.NV_DATA) <> 0 Then DbgOut("Configuration key: " & PrimaryKey.ToString)
                                End If
                            Else
                                ' Older builds derive PrimaryKey from the configuration held
                                ' before this read. If no configuration is held, the resulting
                                ' exception is swallowed by the Catch below.
                                PrimaryKey = IIf(Globals.EDM.Cfg.IsPrimary, PRIMARY_VAL.READ_ONLY, PRIMARY_VAL.NON_PRIMARY)
                            End If
' A failed "$J" jumps here, past all key handling, leaving PrimaryKey and CfgKeyType as they were.
BuildDefault:
                        Catch ex As Exception
                        End Try

                        ' A non-zero clAutoSN is written before the reset. A failure closes the
                        ' port and ends the open.
                        If (clAutoSN > 0) Then
                            If Not SetSN(clAutoSN) Then
                                MyStatus = "Failed to set serial number.  SN must be a number between 1 and 65535"
                                Port.Close()
                                ReadingEDM = False
                                Return False
                            End If
                        End If

                        ' After SWReset the unit is polled every 2 seconds until it answers,
                        ' giving up 60 seconds after timeout_time.
                        If DoReset Then
                            MyStatus = "Resetting EDM on " & Port.Name
                            EDM.SWReset()
                            Do While Not EDMReady()
                                If Now > timeout_time.AddSeconds(60) Then
                                    MyStatus = "EDM not responding"
                                    Port.Close()
                                    ReadingEDM = False
                                    Return False
                                End If
                                Threading.Thread.Sleep(2000)
                            Loop
                        End If

                        ProgressBarValue = 10
                    Else
                        MyStatus = "EDM not responding"
                        Port.Close()
                        ReadingEDM = False
                        Return False
                    End If

                    m_offline = False
                    MyStatus = "Reading EDM data"
                    ' Reset to 40 bytes on each open; GetGaugeCfg and Save900GaugeLayout use this
                    ' length for the display table.
                    m_DspTblLen = 40

                    Dim EDM_version As Integer = Version

                    ' Examples: version 106 reads 210 bytes, and version 107 with build 880 or
                    ' later reads 468 bytes. Any version above 107 is refused.
                    If EDM_version < 105 Then
                        MyStatus = "Unable to read EDM Data (EDM version upgrade required - must be vers. 105 or above)"
                        Port.Close()
                        ReadingEDM = False
                        Return False
                    ElseIf EDM_version = 105 Then
                        m_NVDATA_SIZE = V105_NVDATA_SIZE
                    ElseIf EDM_version = 106 Then
                        m_NVDATA_SIZE = V106_NVDATA_SIZE
                    ElseIf EDM_version = 107 Then
                        m_NVDATA_SIZE = V107_NVDATA_SIZE
                    Else 'EDM version is > 107
                        MyStatus = "Unable to read EDM configuration (unknown version - EzConfig upgrade required)"
                        Port.Close()
                        ReadingEDM = False
                        Return False
                    End If


                    If FullVersion >= 107880 Then m_NVDATA_SIZE = V107_880_NVDATA_SIZE

                    ' ReadNV returns Nothing unless two reads agree; in that case ParseNVData
                    ' reports the error.
                    NVDATA = ReadNV(m_NVDATA_SIZE)
                    If (My.Settings.DebugLevel And DEBUG_FLAGS.NV_DATA) <> 0 Then
                        DbgOut("Data read from EDM:")
                        DbgOut("===================")
                        DumpNVData()
                    End If


                    If Not ParseNVData() Then
                        Port.Close()
                        ReadingEDM = False
                        Return False
                    End If

                    ' A MAP-calibration session stops after parsing, so gauge data, Hobbs counters
                    ' and defaults are not loaded.
                    If Not AutoMAPCal Then
                        If (My.Settings.DebugLevel And DEBUG_FLAGS.NV_DATA) <> 0 Then
                            DbgOut("Current configuration for SN: " & EDM.SerialNumber)
                            DbgOut("====================================")
                            DbgOut(EDM.Cfg.ToString())
                            DbgOut("====================================")
                        End If

                        ' Turbine configurations use all 28 display slots. This must come before
                        ' LoadDefaults, which copies m_GaugeCnt map entries.
                        If Globals.EDM.Cfg.Turbine_EDM Then m_GaugeCnt = GaugeMax

                        ' Defaults are loaded before the gauge read, so any gauge the unit does
                        ' not return keeps default data. With m_Cfg now set, gauges that IsPrimary
                        ' reports true for keep what they had.
                        LoadDefaults()

                        If Version > 103 Then
                            MyStatus = "Reading Hobbs data"
                            If Not ReadHobsData() Then
                                MyStatus = "Failed to read Hobbs data. Try again."
                                ReadingEDM = False
                                Return False
                            End If

                            ProgressBarValue = 35

                            MyStatus = "Reading display configuration"
                            ' Cleared here. AddLowLimit sets it when it inserts a low band into a
                            ' two-point table.
                            m_LowLimitAdded = False
                            If Not GetGaugeCfg() Then
                                MyStatus = "Failed to read display configuration data. Click 'Start' or 'Next' button to try again."
                                ReadingEDM = False
                                Return False
                            End If
                        End If

                        ' The fuel table counts as present only when the first two calibration
                        ' readings of both main level channels are positive. lvl_lft and lvl_rht
                        ' must each hold at least two entries.
                        If (Globals.EDM.Cfg.lvl_lft(0).rdg > 0) And (Globals.EDM.Cfg.lvl_lft(1).rdg > 0) And (Globals.EDM.Cfg.lvl_rht(0).rdg > 0) And (Globals.EDM.Cfg.lvl_rht(1).rdg > 0) Then
                            NeedFuelTable = False
                        Else
                            NeedFuelTable = True
                        End If
                        DisplayChanged = m_LowLimitAdded
                    End If

                    CfgDataChanged = False
                    ReadingEDM = False
                    Return True
                Else ' Open Failed
                    MyStatus = "Failed to open " & Port.Name
                    Port.Close()
                    ReadingEDM = False
                    Return False

                End If
            Else 'Bad port name
                MyStatus = "Bad com port name"
                Port.Close()
                ReadingEDM = False
                Return False
            End If
        Catch ex As Exception
            ' Any exception ends here with status "Internal error", then falls through to the
            ' False return below.
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
            MyStatus = "Internal error"
        End Try

        ReadingEDM = False
        Return False
    End Function
    Private Enum BAUD_CMD_STATUS As Byte
        UNSUPPORTED = 0
        RATE_ACCEPTED = &H1
        RATE_REJECTED = &H2
    End Enum
    ''' <summary>
    ''' Runs only from build 107852. "$DBH" is sent; if the reply equals the command, 115200 is
    ''' kept. Otherwise a reply naming another rate selects it and is echoed back (for example,
    ''' "$DBF" gives 38400), while an unknown reply exits with the rate unchanged. The port is then
    ''' reopened at the chosen rate, and exceptions are swallowed.
    ''' </summary>
    Private Sub NegotiateFasterBaudRate()
        Dim Baud As Integer = 115200
        Dim BaudStr As String = ""
        Dim response_str As String
        Dim Command As String
        Try
            Dim start_time As DateTime
            start_time = Now

            Command = "$DBH" & vbCr
            If FullVersion < 107852 Then Return

            Port.SendCommand(Command, 5, False)
            BaudStr = GetStringResponse()

            If BaudStr <> Command Then
                response_str = BaudStr

                Select Case response_str
                    Case "$DBH" & vbCr
                        Baud = 115200
                    Case "$DBG" & vbCr
                        Baud = 57600
                    Case "$DBF" & vbCr
                        Baud = 38400
                    Case "$DBE" & vbCr
                        Baud = 19200
                    Case "$DBD" & vbCr
                        Baud = 9600
                    Case Else
                        Exit Sub
                End Select
                Command = response_str
                Port.SendCommand(Command, 0, False)
            End If

            MyStatus = "Switching baud rate to " & Baud

            Port.Close()
            Port.BaudRate = Baud
            Port.Open()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' All three objects are built from the same block. A primary configuration on firmware below
    ''' 107 is refused with False. Assigning m_Cfg connects the WithEvents handler to the new
    ''' object.
    ''' </summary>
    Private Function ParseNVData() As Boolean
        If NVDATA Is Nothing Then
            MyStatus = "Error reading EDM configuration"
            Return False
        End If

        ProgressBarValue = 15
        MyStatus = "Reading Calibration Data"
        m_Cal = New CalData(NVDATA)
        m_Cal.DebugLevel = My.Settings.DebugLevel

        ProgressBarValue = 20
        MyStatus = "Reading Configuration Data"
        m_Cfg = New CfgData(NVDATA, Version, BuildNo)
        m_Cfg.DebugLevel = My.Settings.DebugLevel

        If m_Cfg.IsPrimary And Version < 107 Then
            MyStatus = "Cannot configure this instrument for primary operations."
            Return False
        End If

        ProgressBarValue = 25
        MyStatus = "Reading Fuel Data"
        m_Fuel = New FuelData(NVDATA)

        ProgressBarValue = 30
        Return True
    End Function

#Region "Misc Commands"

    ' Comm commands
    Public Sub EraseDatalog()
        ' Asks for two confirmations: No to the first stops, and the erase is sent only on Yes to
        ' the second. Offline nothing happens.
        If Not m_offline Then
            If MsgBox("Have you downloaded the existing data log memory?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then Exit Sub
            If MsgBox("Are you sure you want to erase all data log memory?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                If Not SendCommand("$ZAP", 0) Then
                    MessageBox.Show("Please try operation again.", "Operation timed out", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses a letter by model number and appends the configured part number after a dash, padded
    ''' to three digits when below 1000: 42 gives "-042", and 1234 gives "-1234". An unknown model
    ''' gives "", and a part number of 0 or less leaves only the prefix and letter.
    ''' </summary>
    Public ReadOnly Property PartNumber() As String
        Get
            Dim partno As Int32
            Dim pn As String = "790000-"
            Select Case Globals.EDM.ModelNumber
                Case 900
                    pn = pn & "A"
                Case 930
                    pn = pn & "C"
                Case 931
                    pn = pn & "C"
                Case 950
                    pn = pn & "B"
                Case Else
                    pn = ""
            End Select

            If pn.Length > 0 And Globals.EDM.Cfg.PartNumber > 0 Then
                partno = Globals.EDM.Cfg.PartNumber
                If partno > 999 Then
                    pn = pn & "-" & partno.ToString
                Else
                    pn = pn & "-" & partno.ToString.PadLeft(3, "0")
                End If
            End If

            Return pn
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Dflt must already exist; LoadDefaults and LoadGaugeDefaults create it. When the instrument
    ''' is open with a unit index above 0, the new gauge is converted from index 0 at once.
    ''' Exceptions are logged and give False.
    ''' </summary>
    Private Function LoadGaugeDefault(ByVal limit_idx As Integer) As Boolean
        Dim ex As Exception

        Try
            m_Gauges(limit_idx) = New Gauge(Dflt(limit_idx))
            m_Limits(limit_idx) = New LimitData(Dflt.Limits(limit_idx))
            m_Limits(limit_idx).Sort()
            ' Has no effect while ReadingEDM is set.
            DisplayChanged = True

            If Globals.EDM IsNot Nothing Then
                If Globals.EDM.IsOpen Then If Globals.EDM.FuelUnitsIndex > 0 Then ConvertGaugeUnits(m_Gauges(limit_idx), 0, Globals.EDM.FuelUnitsIndex)
            End If

            Return True
        Catch ex
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    Public Function LoadGaugeDefaults(ByVal limit_idx As Integer) As Boolean
        ' Recreates Dflt for the current firmware version before loading one gauge.
        Dflt = New Defaults(m_Version)
        Return LoadGaugeDefault(limit_idx)
    End Function

    ''' <summary>
    ''' Without a configuration, every gauge is reset; with one, gauges that IsPrimary reports true
    ''' for keep their current data. The first m_GaugeCnt entries of the default map are then copied
    ''' into m_GaugeMap.
    ''' </summary>
    Public Function LoadDefaults() As Boolean
        Dflt = New Defaults(m_Version)
        Dim idx As Integer

        Try
            For idx = 0 To m_Gauges.Length - 1
                If m_Cfg Is Nothing Then
                    LoadGaugeDefault(idx)
                Else
                    ' This reads m_Gauges(idx) before replacing it, so every slot must already
                    ' hold a gauge once m_Cfg exists.
                    If Not IsPrimary(m_Gauges(idx).DispCfg.limit_idx) Then LoadGaugeDefault(idx)
                End If
            Next
            ' Only the first m_GaugeCnt map entries are replaced; with 14 in use, entries 14 to 27
            ' keep their previous values.
            Array.Copy(Dflt.MappedGauges, m_GaugeMap, m_GaugeCnt)
            Return True
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    Public Function LoadDfltDisplay() As Boolean
        Try
            ' LoadDefaults catches its own errors, and its result is not checked here, so this
            ' returns True unless LoadDefaults itself throws.
            LoadDefaults()
            Return True
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

#Region "Public Methods"

    ''' <summary>
    ''' Any pending calibration change blocks saving; InitAmps, SetOATUp, SetOATDown and CalibrateMAP
    ''' set that flag. With nothing changed, the method returns True without contacting the unit.
    ''' </summary>
    Public Function SaveAll() As Boolean
        ' Up to three write attempts are made in each path below.
        Dim retries As Int32 = 3

        ProgressBarValue = 0

        If Cal.Changed Then
            MessageBox.Show("Saving changes aborted to prevent modification of calibration data.", "Aborted", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If CfgDataChanged Or DisplayChanged Then
            ' During MAP calibration the block is written without validation and without any gauge
            ' data.
            If AutoMAPCal Then
                Do While retries > 0
                    MyStatus = "Writing EDM configration"
                    If (My.Settings.DebugLevel And DEBUG_FLAGS.NV_DATA) <> 0 Then
                        DbgOut("New configuration:")
                        DbgOut("==================")
                        DbgOut(EDM.Cfg.ToString())
                        DbgOut("==================")
                    End If
                    ' On success both flags are cleared through the properties, which raises
                    ' CfgChanged(False) for listeners.
                    If WriteNV(NVDATA) Then
                        ProgressBarValue = 95
                        MyStatus = "EDM configuration complete"
                        ProgressBarValue = 100
                        DisplayChanged = False
                        CfgDataChanged = False
                        If AutoLoad Then
                            StatusOut("=======================")
                            StatusOut("Data sent to EDM:")
                            StatusOut("=======================")
                            StatusOut(m_Cfg.ToString())
                        End If
                        Return True
                    End If
                    retries -= 1
                Loop
            Else
                ' CfgIsValid also fills some zero or low alarm fields from the gauge limits. The
                ' text it returns lists only the problems it could not fill.
                Dim isValid As String = CfgIsValid()

                If isValid <> "" Then
                    MyStatus = "Invalid configuration detected. Not saved." & vbCrLf & isValid
                    MessageBox.Show(isValid, "Invalid Configuration", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return False
                End If

                ' Gauge data is written before the block. A failed gauge save skips the block
                ' write and returns False.
                If SaveGaugeCfg() Then
                    ProgressBarValue += 3
                    Do While retries > 0
                        MyStatus = "Writing EDM configration"
                        If (My.Settings.DebugLevel And DEBUG_FLAGS.NV_DATA) <> 0 Then
                            DbgOut("New configuration:")
                            DbgOut("==================")
                            DbgOut(EDM.Cfg.ToString())
                            DbgOut("==================")
                        End If
                        If WriteNV(NVDATA) Then
                            ProgressBarValue = 95
                            MyStatus = "EDM configuration complete"
                            ProgressBarValue = 100
                            DisplayChanged = False
                            CfgDataChanged = False
                            If AutoLoad Then
                                StatusOut("=======================")
                                StatusOut("Data sent to EDM:")
                                StatusOut("=======================")
                                StatusOut(m_Cfg.ToString())
                            End If
                            Return True
                        End If
                        retries -= 1
                    Loop
                End If
            End If
            ' Reached when all attempts failed or the gauge save failed.
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Closes the port only. m_offline keeps its value, so the offline checks elsewhere still treat
    ''' the unit as online.
    ''' </summary>
    Public Sub Close()
        Port.Close()
        m_Open = False
    End Sub

    ' Calibration commands

    Public Function InitAmps() As Boolean
        ' Sends "$A" while online. Success marks calibration as changed, which makes SaveAll
        ' refuse to save afterwards.
        If Not m_offline Then
            If SendCommand("$A", 0) Then
                m_Cal.Changed = True
            Else
                MessageBox.Show("Please try operation again.", "Operation timed out", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Function

    ''' <summary>
    ''' Looks up display slot → limit index → gauge. Map values of 27 (GaugeMax - 1) and above
    ''' return Nothing.
    ''' </summary>
    Public Function GetGauge(ByVal DispIdx As Byte) As Gauge
        Dim val_idx As Byte = m_GaugeMap(DispIdx)

        If val_idx < GaugeMax - 1 Then Return m_Gauges(val_idx)

        Return Nothing
    End Function

    ''' <summary>
    ''' Stores the limit index shown in a slot. A slot outside 0 to 27, or a value outside 0 to 255,
    ''' throws and gives False.
    ''' </summary>
    Public Function SetGauge(ByVal ValueIdx As Integer, ByVal DispIdx As Integer) As Boolean
        Try
            m_GaugeMap(DispIdx) = ValueIdx
            Return True
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' If the port is closed, it is opened from My.Settings.ComPort at 19200 and closed again after
    ''' the reset. Up to 30 readiness checks come before "$ZOT", followed by a 3-second pause. Any
    ''' exception, or a port that cannot be opened, leaves the status "EDM NOT reset".
    ''' </summary>
    Public Sub SWReset()
        Dim cnt As Int32

        Try
            Dim offline_flag As Boolean = Not m_Open

            If Not m_Open AndAlso My.Settings.ComPort.StartsWith("COM") Then
                Port.Name = My.Settings.ComPort
                Port.BaudRate = 19200
                MyStatus = "Opening " & Port.Name
                ProgressBarValue = 0
                m_Open = Port.Open
            End If

            If m_Open Then
                For cnt = 1 To 30
                    If EDMReady() Then Exit For
                Next
                If Not SendCommand("$ZOT", 0) Then
                    MessageBox.Show("Please try operation again.", "Operation timed out", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                MyStatus = "EDM reset"

                If offline_flag Then
                    Port.Close()
                    ' The port is closed again only when this method opened it.
                    m_Open = False
                End If

                Thread.Sleep(3000)

                Exit Sub
            End If
        Catch ex As Exception
        End Try

        MyStatus = "EDM NOT reset"
    End Sub

    Public Function SetTimeDate(ByVal DT As Date) As Boolean
        Dim CmdStr As String

        ' Offline, the function returns False, its default value. Three seconds are added to the
        ' time, which is then formatted as twelve digits: month, day, two-digit year, 24-hour
        ' hour, minutes and seconds.
        Try
            If Not m_offline Then
                Dim OneSec As New TimeSpan(0, 0, 3)  'hrs, min, sec

                DT = DT.Add(OneSec)
                CmdStr = "$T" & DT.ToString("MMddyyHHmmss")

                SetTimeDate = SendCommand(CmdStr, 0)
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
            SetTimeDate = False
        End Try
    End Function

    ''' <summary>
    ''' "$sR" reads the key's serial number and "$SR" the unit's. A failed send shows a message, but
    ''' the reply is still parsed; Val gives 0 for text with no leading digits, and -1 is returned
    ''' only when an exception occurs.
    ''' </summary>
    Private Function GetSN(ByVal FromKey As Boolean) As Integer
        Dim cmd_str As String

        Try
            cmd_str = IIf(FromKey, "$sR", "$SR")

            If Not SendCommand(cmd_str, 7) Then
                MsgBox("Failed to read EDM serial number")
            End If
            Return Val(GetStringResponse())
        Catch
        End Try
        Return -1

    End Function

    ''' <summary>
    ''' Text longer than five characters or above 32767 is rejected before anything is sent. The
    ''' local calibration copy gets the number before the unit does. Numbers are padded to five
    ''' digits, so "42" is sent as "$S00042". A PrimaryKey not named in the Select returns False.
    ''' </summary>
    Public Function SetSN(ByVal SN As String) As Boolean
        Dim cmd_str As String

        Try
            If m_Open Then
                If SN.Length > 5 Or Val(SN) > 32767 Then
                    Return False
                End If
                If UnlockPrimary() Then
                    Try
                        m_Cal.ser_num = SN
                    Catch ex As Exception
                    End Try

                    Select Case PrimaryKey
                        Case PRIMARY_VAL.READ_WRITE
                            cmd_str = "$S" & SN.PadLeft(5, "0")
                            If Not SendCommand(cmd_str, 0) Then
                                MsgBox("Failed to update EDM serial number")
                            End If
                            cmd_str = "$s" & SN.PadLeft(5, "0")
                            If Not SendCommand(cmd_str, 0) Then
                                MsgBox("Failed to update primary key serial number")
                            End If
                            ' Above build 107786, both numbers are read back and must match. A
                            ' mismatch shows a message naming which one failed and returns False.
                            If FullVersion > 107786 Then
                                If GetSN(False) = SN Then
                                    If GetSN(True) = SN Then Return True
                                    MsgBox("Failed to update primary key serial number")
                                Else
                                    MsgBox("Failed to update EDM serial number")
                                End If
                                Return False
                            End If
                            Return True
                        Case PRIMARY_VAL.READ_ONLY
                            MsgBox("Primary key serial number is read-only")
                            Return False
                        Case PRIMARY_VAL.NON_PRIMARY
                            cmd_str = "$S" & SN.PadLeft(5, "0")
                            If Not SendCommand(cmd_str, 0) Then
                                MsgBox("Failed to update EDM serial number")
                            End If
                            If FullVersion > 107786 Then
                                If GetSN(False) = SN Then Return True
                                MsgBox("Failed to update EDM serial number")
                                Return False
                            Else
                                Return True
                            End If
                    End Select
                End If
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The temperature reply is three ASCII characters. Offline, or with no reply, the function
    ''' returns 0.
    ''' </summary>
    Public Function GetOAT() As Double
        Dim response() As Byte
        Dim b As Integer
        Dim str As String = ""

        If Not m_offline Then
            SendCommand("$O?", 3)
            response = GetResponse()
            If response Is Nothing Then Return 0

            ' The three bytes are joined as text and parsed with Val. For example, "072" gives 72.
            For b = 0 To 2
                str = str & Chr(response(b))
            Next

            Return Val(str)
        End If
    End Function

    ''' <summary>
    ''' Steps the reference reading up by one, both on the unit and in the local copy, and marks
    ''' calibration changed. SetOATDown does the reverse.
    ''' </summary>
    Public Sub SetOATUp()
        Try
            If Not m_offline Then
                SendCommand("$O+", 0)
                m_Cal.reft_val += 1

                DbgOut("REFT = " & CInt(m_Cal.reft_val))
                m_Cal.Changed = True
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
    End Sub

    Public Sub SetOATDown()
        Try
            If Not m_offline Then
                SendCommand("$O-", 0)
                m_Cal.reft_val -= 1
                DbgOut("REFT = " & CInt(m_Cal.reft_val))
                m_Cal.Changed = True
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Usually returns the alarm point: the second-to-last point when there are three or more
    ''' points, otherwise the top. For example, {0, 10, 200, 250} gives 200, and {0, 250} gives 250.
    ''' Limit index 14 is special: if the colour of the band below the top is not &amp;HC3,
    ''' HighAlarmReqd is cleared and the top is returned. Any exception gives 0.
    ''' </summary>
    Public Function GetHighLimit(ByRef limit_idx As Int32) As Int16
        Try
            Dim g As Gauge = Nothing

            Dim limit As LimitData = Globals.EDM.Limits(limit_idx)

            Try
                g = m_Gauges(limit_idx)
                If ((limit_idx = 14) And (g.DispCfg.colors(limit.RangeCnt - 2) <> &HC3)) Then

                    g.HighAlarmReqd = False
                    Return limit(limit.RangeCnt - 1)
                End If
            Catch ex As Exception
            End Try

            If limit.RangeCnt > 2 Then
                Return limit(limit.RangeCnt - 2)
            End If

            Return limit(limit.RangeCnt - 1)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns point 1 when there are three or more points, otherwise point 0. For example, {0, 10,
    ''' 200, 250} gives 10, and {0, 200, 250} gives 200, the same point GetHighLimit returns.
    ''' </summary>
    Public Function GetLowLimit(ByRef limit_idx As Int32) As Int16
        Try
            Dim limit As LimitData = Globals.EDM.Limits(limit_idx)

            If limit.RangeCnt > 2 Then
                Return limit(1)
            Else
                Return limit(0)
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Copies the gauge's alarm point into the matching configuration field, using different index
    ''' tables for turbine and piston layouts. An index with no field changes nothing and prints
    ''' nothing, but still returns True. dp only scales the status message; for example, 125 on
    ''' index 1 shows 12.5.
    ''' </summary>
    Public Function SetHighLimit(ByRef limit_idx As Byte) As Boolean
        Dim limit As LimitData = Globals.EDM.Limits(limit_idx)
        Dim val As Int32
        Dim dp As Int32
        Dim retVal As Boolean = True
        dp = 1

        Try
            If Globals.EDM.Gauges(limit_idx).HighAlarmReqd And (limit.RangeCnt > 2) Then
                val = limit(limit.RangeCnt - 2)
            Else
                val = limit(limit.RangeCnt - 1)
            End If

            ' Negative points are written as 0.
            If val < 0 Then val = 0

            If TurbineMode() Then
                Select Case limit_idx
                    Case 0
                        Globals.EDM.Cfg.amp_lim = val
                    Case 20
                        Globals.EDM.Cfg.bat_hi = val
                        dp = 10
                    Case 4
                        Globals.EDM.Cfg.fp_hi = val
                    Case 12
                        Globals.EDM.Cfg.oilt_hi = val
                    Case 13
                        Globals.EDM.Cfg.oilp_hi = val
                    Case 18
                        Globals.EDM.Cfg.Torque_lim = val
                    Case 10
                        Globals.EDM.Cfg.Np_lim = val
                    Case 9
                        Globals.EDM.Cfg.Ng_hi_lim = val
                    Case 5
                        Globals.EDM.Cfg.ITT_lim = val
                    Case Else
                        retVal = False
                End Select
            Else
                ' When loading automatically with no high alarm required, the top point is used
                ' instead, except for indexes 6 and 20.
                If (AutoLoad And Not Globals.EDM.Gauges(limit_idx).HighAlarmReqd) And (limit_idx <> 6) And (limit_idx <> 20) Then
                    val = limit(limit.RangeCnt - 1)
                End If

                Select Case limit_idx
                    Case 0
                        Globals.EDM.Cfg.amp_lim = val
                    Case 1
                        Globals.EDM.Cfg.bat_hi = val
                        dp = 10
                    Case 3
                        Globals.EDM.Cfg.hi_cht = val
                    Case 4
                        Globals.EDM.Cfg.hi_cld = val
                    Case 5
                        Globals.EDM.Cfg.egt_dif = val
                    Case 6
                        Globals.EDM.Cfg.hi_tit = val
                    Case 8
                        ' Fuel pressure is written only when loading automatically or when a
                        ' transducer is set. Transducer types below 3 store the value as is. For
                        ' higher types on builds above 107827, bit 0 of gauge 8's dp_loc marks the
                        ' point as tenths, so it is divided by 10 (250 becomes 25).
                        If AutoLoad Or (Globals.EDM.Cfg.FPTransducer > 0) Then
                            If Globals.EDM.Cfg.FPTransducer < 3 Then
                                Globals.EDM.Cfg.fp_hi = val
                                dp = 10
                            ElseIf Globals.EDM.FullVersion > 107827 Then
                                If (Globals.EDM.Gauges(8).DispCfg.dp_loc And 1) > 0 Then
                                    Globals.EDM.Cfg.fp_hi = val / 10
                                Else
                                    Globals.EDM.Cfg.fp_hi = val
                                End If
                            Else
                                Globals.EDM.Cfg.fp_hi = val
                            End If
                        End If
                    Case 14
                        Globals.EDM.Cfg.map_lim = val
                        dp = 10
                    Case 16
                        Globals.EDM.Cfg.oilt_hi = val
                    Case 17
                        Globals.EDM.Cfg.oilp_hi = val
                    Case 19
                        Globals.EDM.Cfg.rpm_lim = val
                    Case 20
                        Globals.EDM.Cfg.hi_tit = val
                    Case Else
                        retVal = False
                End Select
            End If
            If retVal And (Not AutoLoad) Then StatusOut(Globals.GetLabel(limit_idx) & " high limit set to " & CDbl(val) / CDbl(dp))
            Return True
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Sets the high alarm point on the gauge, moving the top point up with it if needed, then
    ''' pushes the value into the configuration. The point is the one SetHighLimit(limit_idx) reads:
    ''' the start of the top band when a high alarm is required, otherwise the top point.
    ''' </summary>
    Public Function SetHighLimit(ByRef limit_idx As Byte, ByVal value As Int32, Optional ByVal Only_Non_Primary As Boolean = False) As Boolean
        Dim limit As LimitData
        Dim hi As Int32

        Try
            limit = Globals.EDM.Limits(limit_idx)

            ' Values above 65535 are ignored but reported as success.
            If value > 65535 Then
                Return True
            End If

            ' With Only_Non_Primary set, a gauge that IsPrimary reports false for is refused with
            ' False.
            If Only_Non_Primary Then
                If Not Globals.EDM.IsPrimary(limit_idx) Then
                    Return False
                End If
            End If

            hi = limit.RangeCnt - 1
            ' hi is the alarm point when a high alarm is required and there are three or more
            ' points; otherwise it is the top point.
            If Globals.EDM.Gauges(limit_idx).HighAlarmReqd And (limit.RangeCnt > 2) Then hi -= 1
            If limit(hi) <> value Then
                limit(hi) = value
                DisplayChanged = True
            End If
            ' Example: {0, 200, 250} with a required alarm and value 300 becomes {0, 300, 300}.
            If limit(hi) > limit(limit.RangeCnt - 1) Then
                limit(limit.RangeCnt - 1) = value
                DisplayChanged = True
            End If
            ' Pushes the new point into the configuration through the one-argument overload.
            SetHighLimit(limit_idx)
            Return True
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Changes point 1, lowers point 0 with it when needed, then pushes the value into the
    ''' configuration. The same 65535 and Only_Non_Primary rules apply as for SetHighLimit. Tables
    ''' with fewer than three points give False. Example: {0, 10, 200, 250} with -5 becomes {-5, -5,
    ''' 200, 250}.
    ''' </summary>
    Public Function SetLowLimit(ByRef limit_idx As Byte, ByVal value As Int32, Optional ByVal Only_Non_Primary As Boolean = False) As Boolean
        Dim limit As LimitData

        Try
            limit = Globals.EDM.Limits(limit_idx)

            If value > 65535 Then
                Return True
            End If

            If Only_Non_Primary Then
                If Not Globals.EDM.IsPrimary(limit_idx) Then
                    Return False
                End If
            End If

            If limit.RangeCnt < 3 Then ' no low alarm setting
                Return False
            End If

            If limit.RangeCnt > 2 Then
                If limit(1) <> value Then
                    limit(1) = value
                    DisplayChanged = True
                End If
                If limit(1) < limit(0) Then
                    limit(0) = value
                    DisplayChanged = True
                End If
            ElseIf limit(0) <> value Then
                limit(0) = value
                DisplayChanged = True
            End If
            SetLowLimit(limit_idx)
            Return True
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reads point 1, or point 0 for a two-point table, and copies it into the configuration field
    ''' for that index. Turbine and piston layouts use different index tables. Unknown indexes still
    ''' return True.
    ''' </summary>
    Public Function SetLowLimit(ByRef limit_idx As Byte) As Boolean
        Dim limit As LimitData = Globals.EDM.Limits(limit_idx)
        Dim val As Int32
        Dim dp As Int32
        Dim retVal As Boolean = True
        dp = 1

        Try

            If limit.RangeCnt > 2 Then
                val = limit(1)
            Else
                val = limit(0)
            End If

            ' Negative values become 0 unless the diesel option is enabled.
            If (Globals.EDM.Cfg.Diesel_Enable = False) And (val < 0) Then val = 0

            If TurbineMode() Then
                Select Case limit_idx
                    Case 20
                        Globals.EDM.Cfg.bat_lo = val
                        dp = 10
                    Case 2
                        Globals.EDM.Cfg.low_end = val
                    Case 4
                        Globals.EDM.Cfg.fp_lo = val
                    Case 12
                        Globals.EDM.Cfg.oilt_lo = val
                    Case 13
                        Globals.EDM.Cfg.oilp_lo = val
                    Case 15
                        Globals.EDM.Cfg.low_rem = val
                        dp = IIf(Globals.EDM.FuelUnitsIndex = 0, 10, 1)
                    Case 9
                        Globals.EDM.Cfg.Ng_lo_lim = val
                        dp = 10
                    Case Else
                        retVal = False
                End Select
            Else
                ' Automatic loads without a required low alarm write 0.
                If AutoLoad And Not Globals.EDM.Gauges(limit_idx).LowAlarmReqd Then
                    val = 0
                End If

                Select Case limit_idx
                    Case 1
                        Globals.EDM.Cfg.bat_lo = val
                        dp = 10
                    Case 22
                        Globals.EDM.Cfg.low_end = val
                    Case 8
                        If Globals.EDM.Cfg.FPTransducer < 3 Then
                            Globals.EDM.Cfg.fp_lo = val
                            dp = 10
                        ElseIf Globals.EDM.FullVersion > 107827 Then
                            If (Globals.EDM.Gauges(8).DispCfg.dp_loc And 1) > 0 Then
                                Globals.EDM.Cfg.fp_lo = val / 10
                            Else
                                Globals.EDM.Cfg.fp_lo = val
                            End If
                        Else
                            Globals.EDM.Cfg.fp_lo = val
                        End If
                    Case 16
                        Globals.EDM.Cfg.oilt_lo = val
                    Case 17
                        Globals.EDM.Cfg.oilp_lo = val
                    Case 18
                        Globals.EDM.Cfg.low_rem = val
                        ' Quantity and flow values are shown in tenths for unit index 0, so the
                        ' status message divides by 10 only then.
                        dp = IIf(Globals.EDM.FuelUnitsIndex = 0, 10, 1)
                    Case 7
                        Globals.EDM.Cfg.ff_lo = val
                        dp = IIf(Globals.EDM.FuelUnitsIndex = 0, 10, 1)
                    Case 14
                        Globals.EDM.Cfg.map_low_lim = val
                        dp = 10
                    ' Level alarms are set only above build 107775, and only when the
                    ' configuration already has a non-zero alarm for that side. With two or fewer
                    ' tanks, both sides get the same value. Case 13 mirrors this for the right
                    ' side.
                    Case 12
                        dp = IIf(FuelUnitsIndex = 0, 10, 1)
                        If Globals.EDM.FullVersion > 107775 Then
                            If Globals.EDM.Cfg.LowLVLLAlarm > 0 Then
                                If Globals.EDM.FuelTankCnt > 2 Then
                                    Globals.EDM.Cfg.LowLVLLAlarm = val
                                Else
                                    Globals.EDM.Cfg.LowLVLLAlarm = val
                                    Globals.EDM.Cfg.LowLVLRAlarm = val
                                End If
                            End If
                        Else
                            retVal = False
                        End If
                    Case 13
                        dp = IIf(FuelUnitsIndex = 0, 10, 1)
                        If Globals.EDM.FullVersion > 107775 Then
                            If Globals.EDM.Cfg.LowLVLRAlarm > 0 Then
                                If Globals.EDM.FuelTankCnt > 2 Then
                                    Globals.EDM.Cfg.LowLVLRAlarm = val
                                Else
                                    Globals.EDM.Cfg.LowLVLRAlarm = val
                                    Globals.EDM.Cfg.LowLVLLAlarm = val
                                End If
                            End If
                        Else
                            retVal = False
                        End If
                    Case Else
                        retVal = False
                End Select
            End If
            If retVal And (Not AutoLoad) Then StatusOut(Globals.GetLabel(limit_idx) & " low limit set to " & CDbl(val) / CDbl(dp))
            Return True
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Uses its own channel numbering, not limit indexes: MAP is 24 here but limit 14 elsewhere.
    ''' Numbers not listed are ignored, and no channel is ever disabled here.
    ''' </summary>
    Public Sub EnableChannel(ByVal idx As Int32)
        Select Case idx
            Case 0
                m_Cfg.Amp1_Enable = True
            Case 1
                m_Cfg.Bat1_Enable = True
            Case 2
                m_Cfg.CDT_Enable = True
            Case 17
                m_Cfg.FuelF_Enable = True
            Case 18
                m_Cfg.FuelP_Enable = True
            Case 21
                m_Cfg.IAT_Enable = True
            Case 22
                m_Cfg.LVLL_Enable = True
            Case 23
                m_Cfg.LVLR_Enable = True
            Case 24
                m_Cfg.MAP_Enable = True
            Case 25
                m_Cfg.OAT_Enable = True
            Case 26
                m_Cfg.OilT_Enable = True
            Case 27
                m_Cfg.OilP_Enable = True
            Case 29
                m_Cfg.RPM_Enable = True
            Case 30
                m_Cfg.TIT1_Enable = True
        End Select

    End Sub

    ''' <summary>
    ''' Serializes m_Cfg to XML after stamping it with the build part of the running executable's
    ''' file version. An exception puts its text into the status and returns False.
    ''' </summary>
    Public Function WriteNVFile(ByVal fname As String) As Boolean
        Try
            Dim serializer As New XmlSerializer(GetType(CfgData))
            Dim writer As New StreamWriter(fname)
            Dim ver_info As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)

            m_Cfg.EzCfg_Build = ver_info.FileBuildPart
            serializer.Serialize(writer, m_Cfg)
            writer.Close()
        Catch ex As Exception
            MyStatus = ex.ToString
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The file is deserialized with DTD processing prohibited and no resolver, so a file
    ''' containing a document type declaration throws and gives False. The result is passed to
    ''' m_Cfg.LoadOfflineData, creating m_Cfg first if needed. When offline with no version read
    ''' yet, m_Version is taken from the file.
    ''' </summary>
    Public Function ReadNVFile(ByVal fname As String) As Boolean
        Try
            Dim fs As FileStream
            Dim serializer As New XmlSerializer(GetType(CfgData))

            fs = New FileStream(fname, FileMode.Open, FileAccess.Read)
            Dim file_cfg As CfgData = New CfgData()
            If m_Cfg Is Nothing Then m_Cfg = New CfgData()

            Dim reader_settings As New XmlReaderSettings()
            reader_settings.DtdProcessing = DtdProcessing.Prohibit
            reader_settings.XmlResolver = Nothing
            Dim reader As XmlReader = XmlReader.Create(fs, reader_settings)
            file_cfg = CType(serializer.Deserialize(reader), CfgData)
            reader.Close()
            fs.Close()

            If file_cfg Is Nothing Then
                MessageBox.Show("File not loaded")
            End If

            m_Cfg.LoadOfflineData(file_cfg)
            If m_offline And Globals.EDM.Version = 0 Then m_Version = m_Cfg.EDM_Version
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
            Return False
        End Try

        ' Loaded data counts as an edit only while the instrument is open; offline, both flags are
        ' cleared.
        If Globals.EDM.IsOpen Then
            CfgDataChanged = True
            DisplayChanged = True
        Else
            CfgDataChanged = False
            DisplayChanged = False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The file holds every gauge's display record, then every limit table, then the gauge map,
    ''' each record the size of element 0. A name ending in ".cfg" (any case) has its last three
    ''' letters replaced by "dcf", keeping the dot, so "plane.cfg" becomes "plane.dcf". If writing
    ''' throws, the file is closed again.
    ''' </summary>
    Public Function WriteDcfFile(ByVal fname As String) As Boolean
        Dim fnum As Integer
        Dim gauge_size, limit_size As Integer
        Dim gauge_bytes, limit_bytes As Integer
        Dim gauge_data(), limit_data() As Byte
        Dim idx, offset As Integer
        Dim bytes() As Byte

        Try
            gauge_size = m_Gauges(0).DispCfg.Size()
            limit_size = m_Limits(0).Size()
            gauge_bytes = m_Gauges.Length * gauge_size
            limit_bytes = m_Limits.Length * limit_size

            If fname.ToUpper.EndsWith(".CFG") Then
                fname = fname.Substring(0, fname.Length - 3) & "dcf"
            End If

            fnum = FreeFile()
            FileOpen(fnum, fname, OpenMode.Binary, OpenAccess.Write)

            gauge_data = Array.CreateInstance(GetType(Byte), gauge_bytes)
            limit_data = Array.CreateInstance(GetType(Byte), limit_bytes)

            For idx = 0 To m_Gauges.Length - 1
                offset = idx * gauge_size
                bytes = m_Gauges(idx).DispCfg.ToBytes()
                Array.Copy(bytes, 0, gauge_data, offset, gauge_size)
            Next

            For idx = 0 To m_Limits.Length - 1
                offset = idx * limit_size
                bytes = m_Limits(idx).ToBytes()
                Array.Copy(bytes, 0, limit_data, offset, limit_size)
                DbgOut(m_Limits(idx).ToString)
            Next

            FilePut(fnum, gauge_data)
            FilePut(fnum, limit_data)
            FilePut(fnum, m_GaugeMap)
            FileClose(fnum)
            Return True
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try

        Try
            FileClose(fnum)
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Outside AutoLoad, the gauge label is reset from the global table. The result is stored in
    ''' m_Labels by limit index, and an empty label is replaced from the global table. An exception
    ''' returns the global label, or "---" if that also fails.
    ''' </summary>
    Private Function GetLabel(ByVal g_idx As Byte) As String
        Try
            Dim limit_idx As Byte = m_Gauges(g_idx).DispCfg.limit_idx

            If Not AutoLoad Then m_Gauges(g_idx).DispCfg.label = Globals.GetLabel(limit_idx)
            m_Labels(limit_idx) = m_Gauges(g_idx).DispCfg.label
            If m_Labels(limit_idx) = "" Then m_Labels(limit_idx) = Globals.GetLabel(limit_idx)
            Return m_Labels(limit_idx)
        Catch ex As Exception
            Try
                Return Globals.GetLabel(m_Gauges(g_idx).DispCfg.limit_idx)
            Catch ex2 As Exception
                Return "---"
            End Try
        End Try
    End Function

    ''' <summary>
    ''' The expected size is worked out from the current arrays, after loading defaults if no gauges
    ''' exist: 28 × gauge size + 28 × limit size + 28 map bytes. A file of any other length is
    ''' rejected. Gauges are filled in order of position, then the limits, then the map, and
    ''' ReadingEDM is held for the load so nothing is flagged as changed.
    ''' </summary>
    Public Function ReadDcfFile(ByVal fname As String) As Boolean
        Dim fnum As Integer
        Dim data() As Byte
        Dim file_len As Integer
        Dim gauge_size, limit_size, expected_size As Integer
        Dim idx, offset As Integer

        Try
            ReadingEDM = True

            Try
                If m_Gauges.Length = 0 Or m_Gauges(0) Is Nothing Then Globals.EDM.LoadDfltDisplay()
                gauge_size = m_Gauges(0).DispCfg.Size()
                limit_size = m_Limits(0).Size()
                expected_size = m_Gauges.Length * gauge_size + m_Limits.Length * limit_size + m_GaugeMap.Length
            Catch ex As Exception
            End Try

            ' Same ".cfg" to ".dcf" renaming as WriteDcfFile.
            If fname.ToUpper.EndsWith(".CFG") Then
                fname = fname.Substring(0, fname.Length - 3) & "dcf"
            End If

            If File.Exists(fname) Then
                file_len = FileLen(fname)
                data = Array.CreateInstance(GetType(Byte), file_len)

                Dim fs As New FileStream(fname, FileMode.Open, FileAccess.Read)
                Dim reader As New BinaryReader(fs)

                For idx = 0 To file_len - 1
                    data(idx) = reader.ReadByte()
                Next
                reader.Close()
                fs.Close()

                If data.Length = expected_size Then
                    For idx = 0 To m_Gauges.Length - 1
                        Dim gauge_data() As Byte = Array.CreateInstance(GetType(Byte), gauge_size)
                        offset = idx * gauge_size
                        Array.Copy(data, offset, gauge_data, 0, gauge_size)
                        m_Gauges(idx).DispCfg = New DisplayCfgData(gauge_data)
                        GetLabel(idx)
                    Next

                    For idx = 0 To m_Limits.Length - 1
                        Dim limit_data() As Byte = Array.CreateInstance(GetType(Byte), limit_size)
                        offset = idx * limit_size + m_Gauges.Length * gauge_size
                        Array.Copy(data, offset, limit_data, 0, limit_size)
                        m_Limits(idx) = New LimitData(limit_data)
                        m_Limits(idx).Sort()
                    Next

                    offset = m_Gauges.Length * gauge_size + m_Limits.Length * limit_size
                    Array.Copy(data, offset, m_GaugeMap, 0, GaugeMax)
                Else
                    MsgBox("File size error.  Unable to load gauge configuration")
                    ReadingEDM = False
                    Return False
                End If

                ReadingEDM = False
                Return True
            End If

            MsgBox("Display configuration file (" & fname & ") missing.")
            ReadingEDM = False
            Return False
        Catch ex As Exception
            Try
                FileClose(fnum)
            Catch
            End Try
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try

        ReadingEDM = False
        Return False
    End Function

    ''' <summary>
    ''' From build 107855, "$P" plus the value is sent (for example "$P295"). After 5 seconds, "$P?"
    ''' is read back, and the three characters from position 7 must equal the value, which VB
    ''' compares numerically. Older builds send "$P" alone and wait 4 seconds. Each path makes up to
    ''' 20 attempts 500 ms apart, and success marks calibration changed.
    ''' </summary>
    Public Function CalibrateMAP(ByVal map_val As Integer) As Boolean
        Try
            MyStatus = "Calibrating MAP and setting Fuel-P to zero"
            Dim tries As Integer

            If FullVersion > 107854 Then
                For tries = 1 To 20
                    If EDMReady() AndAlso SendCommand("$P" & map_val, 0) Then
                        Thread.Sleep(5000)
                        If SendCommand("$P?", 11) Then
                            Dim resp As String = GetStringResponse()
                            If resp.Substring(7, 3) = map_val Then
                                MyStatus = "Calibration complete"
                                m_Cal.Changed = True
                                Return True
                            End If
                        End If
                    End If
                    Application.DoEvents()
                    Thread.Sleep(500)
                Next
            Else
                For tries = 1 To 20
                    If EDMReady() AndAlso SendCommand("$P", 0) Then
                        Thread.Sleep(4000)
                        MyStatus = "Calibration complete"
                        m_Cal.Changed = True
                        Return True
                    End If
                    Thread.Sleep(500)
                Next
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try

        MyStatus = "Calibration FAILED!"
        Return False
    End Function

#End Region

    Private m_NeedFuelTbl As Boolean = True
    Private m_LowLimitAdded As Boolean = False

    ''' <summary>
    ''' The reply length depends on the build: 12 bytes below 107820, 8 from there, and 16 from
    ''' 107880. Above 107852 the request is repeated ten times and only the last reply is kept. A
    ''' closed port or an empty reply returns "".
    ''' </summary>
    Public Function ReadFuelLevels() As String
        Dim str As String = ""
        Dim loops As Integer
        Dim bytes_expected As Integer

        If EDM.IsOpen Then
            Dim response As String = ""

            bytes_expected = IIf(FullVersion < 107820, 12, 8)
            loops = 1

            If FullVersion >= 107880 Then bytes_expected = 16
            If FullVersion > 107852 Then loops = 10

            While loops > 0
                SendCommand("$R", bytes_expected)
                Thread.Sleep(20)
                response = GetStringResponse()
                loops -= 1
                Thread.Sleep(50)
            End While
            If response.Length > 0 Then str = response
        End If
        Return str
    End Function

#Region "Private functions"
    Private Sub StatusOutHandler(ByVal msg As String) Handles Port.StatusOut
        DbgOut(msg)
    End Sub

    ''' <summary>
    ''' Only the latest packet is kept; a second packet arriving before GetResponse replaces the
    ''' first.
    ''' </summary>
    Private Sub Port_NewPacket(ByVal Pkt() As Byte) Handles Port.NewPacket
        response = Pkt
    End Sub

    ''' <summary>
    ''' Every status change raises StatusChanged, and is also logged when ExtendedStatus is off.
    ''' </summary>
    Private Property MyStatus() As String
        Get
            Return m_status
        End Get
        Set(ByVal Value As String)
            m_status = Value
            If Not My.Settings.ExtendedStatus Then DbgOut(Value)
            RaiseEvent StatusChanged(m_status)
        End Set
    End Property

    ''' <summary>
    ''' Values above 100 are clamped to 100; lower values, including negatives, pass through
    ''' unchanged.
    ''' </summary>
    Private Property ProgressBarValue() As Int32
        Get
            Return m_Progress
        End Get
        Set(ByVal Value As Int32)
            If Value > 100 Then Value = 100
            m_Progress = Value
            RaiseEvent ProgressBarChanged(m_Progress)
        End Set
    End Property

    ''' <summary>
    ''' Reads the block twice. It returns the first copy only when that copy has the expected length
    ''' and the second copy matches byte for byte; otherwise it returns Nothing.
    ''' </summary>
    Private Function ReadNV(ByVal ByteCntExpected As Int32) As Byte()
        Dim data1(), data2() As Byte

        Port.Read_NVDATA(ByteCntExpected)
        data1 = GetResponse()
        If data1 Is Nothing Then Return Nothing

        If data1.Length = ByteCntExpected Then
            MyStatus = "Verifying EDM data"
            Port.Read_NVDATA(ByteCntExpected)
            data2 = GetResponse()
            If Compare(data1, data2) Then
                Return data1
            End If
            MyStatus = "EDM data read error"
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the whole block twice, like ReadNV, and returns its first 40 bytes, or 34 for version
    ''' 105 and below. ReDim creates cal_len + 1 elements, so the array is one byte longer than the
    ''' copied data and its last byte stays 0.
    ''' </summary>
    Public Function ReadCal() As Byte()
        Try
            Dim cal_len As Int32 = IIf(Globals.EDM.Version > 105, 40, 34)
            Dim data_len As Int32 = NVDATA.Length
            Dim data1(), data2(), retVal() As Byte

            ReDim retVal(cal_len)

            Port.Read_NVDATA(data_len)
            data1 = GetResponse()
            If data1 Is Nothing Then Return Nothing

            If data1.Length = data_len Then
                MyStatus = "Verifying Calibration data"
                Port.Read_NVDATA(data_len)
                data2 = GetResponse()
                If Compare(data1, data2) Then
                    Array.Copy(data2, 0, retVal, 0, cal_len)
                    Return retVal
                End If
                MyStatus = "EDM configuration read error"
            End If
        Catch ex As Exception
            Exit Try
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' On version 106 and up, the four-byte "$MR" reply is run through three XOR passes and sent
    ''' back with "$MW". The first and third passes use the same masks and cancel, so each byte is
    ''' sent inverted. Any reply of at least two characters gives True; only the log line depends on
    ''' whether it begins with "OK". Version 105 and below need no unlock.
    ''' </summary>
    Private Function UnlockPrimary() As Boolean
        If Version > 105 Then
            Dim response(3) As Byte

            Try
                DbgOut("Unlocking Primary Configuration")

                If Not SendCommand("$MR", 4) Then Return False
                response = GetResponse()
                response(0) = response(0) Xor &H5A
                response(1) = response(1) Xor &HA5
                response(2) = response(2) Xor &HA5
                response(3) = response(3) Xor &H5A
                response(0) = response(0) Xor &HFF
                response(1) = response(1) Xor &HFF
                response(2) = response(2) Xor &HFF
                response(3) = response(3) Xor &HFF
                response(0) = response(0) Xor &H5A
                response(1) = response(1) Xor &HA5
                response(2) = response(2) Xor &HA5
                response(3) = response(3) Xor &H5A
                If Not SendCommand("$MW", response, -1) Then Return False
                Dim str As String = GetStringResponse()
                If str.Substring(0, 2) = "OK" Then DbgOut("Primary Cfg Unlocked") Else DbgOut("Primary Cfg values will not be changed")
                ProgressBarValue += 5
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            DbgOut("Configuration NOT Primary - not locked.")
            ProgressBarValue += 5
            Return True
        End If
    End Function

    ''' <summary>
    ''' Maps a limit index to the configuration's primary flags. A gauge with separate high and low
    ''' flags counts as primary if either is set, and indexes not listed return False.
    ''' </summary>
    Public Function IsPrimary(ByVal idx As Int32) As Boolean
        Select Case idx
            Case 0
                Return m_Cfg.AMP1_Primary
            Case 1
                Return IIf(m_Cfg.BUS1_Hi_Primary Or m_Cfg.BUS1_Lo_Primary, True, False)
            Case 2
                Return m_Cfg.CDT_Primary
            Case 3
                Return m_Cfg.CHT_Primary
            Case 4
                Return m_Cfg.CLD_Primary
            Case 5
                Return m_Cfg.DIF_Primary
            Case 6
                Return m_Cfg.EGT_Primary
            Case 7
                Return m_Cfg.FFLW_Primary
            Case 8
                Return IIf(m_Cfg.FP_HI_Primary Or m_Cfg.FP_LO_Primary, True, False)
            Case 11
                Return m_Cfg.IAT_Primary
            Case 12
                Return m_Cfg.LVLL_Primary
            Case 13
                Return m_Cfg.LVLR_Primary
            Case 14
                Return m_Cfg.MAP_Primary
            Case 15
                Return m_Cfg.OAT_Primary
            Case 16
                Return IIf(m_Cfg.OILT_Hi_Primary Or m_Cfg.OILT_Lo_Primary, True, False)
            Case 17
                Return IIf(m_Cfg.OILP_Hi_Primary Or m_Cfg.OILP_Lo_Primary, True, False)
            Case 18
                Return m_Cfg.REM_Primary
            Case 19
                Return m_Cfg.RPM_Primary
            Case 20
                Return m_Cfg.TIT1_Primary
            Case 21
                Return m_Cfg.USD_Primary
            Case 24
                Return m_Cfg.REQ_Primary
            Case 25
                Return m_Cfg.RES_Primary
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Checks only piston configurations outside AutoLoad. Some fields below a floor are silently
    ''' replaced by the gauge's high limit (for example, a CHT limit under 250 becomes
    ''' GetHighLimit(3)); others add a line to the returned text, which stays "" when all checks
    ''' pass. rpm_hi takes the top point of limit 19 when below 2000, and the RPM alarm must not
    ''' exceed it.
    ''' </summary>
    Private Function CfgIsValid() As String
        Dim retStr As String = ""
        Dim limit As LimitData

        If Not m_Cfg.Turbine_EDM And Not AutoLoad Then
            If m_Cfg.amp_lim = 0 Then m_Cfg.amp_lim = EDM.GetHighLimit(0)
            If m_Cfg.bat_lo = 0 Then retStr = retStr & "Low Battery alarm = 0" & vbCrLf
            If m_Cfg.bat_hi = 0 Then m_Cfg.bat_hi = EDM.GetHighLimit(1)
            If m_Cfg.hi_cht < 250 Then m_Cfg.hi_cht = EDM.GetHighLimit(3)
            If m_Cfg.egt_dif < 10 Then retStr = retStr & "EGT DIF alarm < 10" & vbCrLf
            If m_Cfg.fp_hi = 0 Then m_Cfg.fp_hi = EDM.GetHighLimit(8)
            If m_Cfg.hp_c < 20 Then retStr = retStr & "HP Constant < 20" & vbCrLf
            ' Models numbered below 930 need an endurance alarm of at least 2; the others need at
            ' least 10.
            If Globals.EDM.ModelNumber < 930 Then
                If m_Cfg.low_end < 2 Then retStr = retStr & "Endurance alarm < 2" & vbCrLf
            Else
                If m_Cfg.low_end < 10 Then retStr = retStr & "Endurance alarm < 10" & vbCrLf
            End If
            If m_Cfg.low_rem < 10 Then retStr = retStr & "REM alarm < 10" & vbCrLf
            If m_Cfg.map_lim < 150 Then m_Cfg.map_lim = EDM.GetHighLimit(14)
            If m_Cfg.oilt_hi < 100 Then m_Cfg.oilt_hi = EDM.GetHighLimit(16)
            If m_Cfg.oilp_hi < 20 Then m_Cfg.oilp_hi = EDM.GetHighLimit(17)
            If m_Cfg.rpm_hi < 2000 Then
                limit = Globals.EDM.Limits(19)
                m_Cfg.rpm_hi = limit(limit.RangeCnt - 1)
            End If
            If m_Cfg.rpm_lim < 2000 Then m_Cfg.rpm_lim = EDM.GetHighLimit(19)
            If m_Cfg.rpm_lim > m_Cfg.rpm_hi Then retStr = retStr & "RPM alarm > RPM maximum value" & vbCrLf
            If m_Cfg.TIT1_Enable And (m_Cfg.hi_tit < 500) Then m_Cfg.hi_tit = EDM.GetHighLimit(20)
            If m_Cfg.hi_cld < 20 Then m_Cfg.hi_cld = EDM.GetHighLimit(4)
            If m_Cfg.cdt_limit < 200 Then m_Cfg.cdt_limit = EDM.GetHighLimit(2)
        End If

        Return retStr
    End Function

    ''' <summary>
    ''' Steps, in order: wait for the unit, set a zero turbine Ng constant to 4200, refuse a primary
    ''' configuration without a usable aircraft type, encode m_Cfg into NVDATA, send data, and
    ''' compare the echo. Only then does it unlock and commit with "$NW". data must be NVDATA itself
    ''' for the encoded configuration to be what is sent, and SaveAll passes it that way.
    ''' </summary>
    Private Function WriteNV(ByRef data() As Byte) As Boolean
        Dim retries As Int32 = 0
        Try
            For retries = 1 To 30
                If EDMReady() Then Exit For
            Next

            If m_Cfg.Turbine_EDM Then
                If m_Cfg.Ng_constant = 0 Then m_Cfg.Ng_constant = 4200
            End If

            If Not AutoLoad And m_Cfg.IsPrimary Then
                ' A primary configuration needs an aircraft type that is neither blank nor
                ' "EXPERIMENTAL", except in AutoLoad.
                If m_Cfg.AC_Type.Trim = "" Or m_Cfg.AC_Type = "EXPERIMENTAL" Then
                    MyStatus = "Primary configuration error"
                    Return False
                End If
            End If

            m_Cfg.ToBytes(NVDATA)

            If (My.Settings.DebugLevel And DEBUG_FLAGS.NV_DATA) <> 0 Then
                DbgOut("Data to be sent to EDM:")
                DbgOut("=======================")
                DumpNVData()
            End If

            If Port.Write_NVDATA(data) Then
                MyStatus = "Verifying EDM data write"
                Dim verf() As Byte = GetResponse()
                If verf Is Nothing Then
                    MyStatus = "EDM not responding to configuration update request"
                    Return False
                End If
                If verf.Length = data.Length Then
                    ' Unlock and commit happen only after the echoed data matches what was sent,
                    ' and the send result of the commit command becomes the method's result.
                    If (Compare(data, verf) = True) Then
                        If UnlockPrimary() Then
                            DbgOut("Committing changes to NVRAM")
                            Return SendCommand("$NW", 0)
                        End If
                    End If
                    MyStatus = "EDM data read error"
                Else
                    MyStatus = "EDM data read protocol error"
                End If
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Turns each byte into a character up to the first zero byte. With no reply the loop throws,
    ''' which is logged, and "" is returned.
    ''' </summary>
    Private Function GetStringResponse() As String
        Dim retVal As String = ""
        Dim chars() As Byte

        Try
            chars = GetResponse()
            For c As Int16 = 0 To chars.Length - 1
                If chars(c) = 0 Then Return retVal
                retVal = retVal & Chr(chars(c))
            Next
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Polls every 10 ms while pumping the message queue, until a packet arrives or more than ten
    ''' seconds have passed. It then returns whatever arrived (Nothing on timeout) and clears the
    ''' buffer for the next command.
    ''' </summary>
    Private Function GetResponse() As Byte()
        Dim Start As DateTime = Now

        Try
            Do While response Is Nothing
                Application.DoEvents()
                Thread.Sleep(10)
                If Now.Subtract(Start).Seconds > 10 Then Exit Try
            Loop
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        GetResponse = response
        response = Nothing
    End Function

    Private Function GetMode() As String
        Return GetMode(5)
    End Function

    ''' <summary>
    ''' Sends "$?" and waits up to wait_seconds for a packet. It returns "" on timeout, otherwise
    ''' the reply text.
    ''' </summary>
    Private Function GetMode(ByVal wait_seconds As Integer) As String
        Dim Start As DateTime = Now

        Try
            SendCommand("$?", 1)

            Do While response Is Nothing
                Application.DoEvents()
                Thread.Sleep(10)
                If Now.Subtract(Start).Seconds > wait_seconds Then Return ""

            Loop
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return GetStringResponse()
    End Function

    ''' <summary>
    ''' The reply is read as keyword/value pairs separated by spaces, so "VER 107 BLD 852" sets
    ''' m_Version to 107 and m_Build to 852. Unknown keywords are skipped, TYP matches without any
    ''' effect, and exceptions are swallowed, keeping the fields already set.
    ''' </summary>
    Private Sub GetVersion()
        Dim x As Int32
        Dim words() As String

        Try
            m_Version = 0
            m_Build = 0
            m_Beta = 0
            m_DspVer = 0
            m_FFVer = 0

            If Not SendCommand("$V", -1) Then
                MessageBox.Show("Please try operation again.", "Operation timed out", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            m_VersionStr = GetStringResponse()
            DbgOut(m_VersionStr)

            words = m_VersionStr.Split(" ")
            For x = 0 To words.Length Step 2
                Select Case words(x)
                    Case "VER"
                        m_Version = CInt(words(x + 1))
                    Case "BLD"
                        m_Build = CInt(words(x + 1))
                    Case "BETA"
                        m_Beta = CInt(words(x + 1))
                    Case "DSP"
                        m_DspVer = CInt(words(x + 1))
                    Case "FFLW"
                        m_FFVer = CInt(words(x + 1))
                    Case "TYP"
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub

    ' low level communication functions

    Private Function SendCommand(ByVal cmd As String, ByVal bytes_expected As Int32) As Boolean
        ' Clears the reply buffer first so a stale packet cannot be taken as this command's reply.
        ' bytes_expected is passed to the port, and False is returned only when the port refuses
        ' the send.
        response = Nothing
        If Port.SendCommand(cmd, bytes_expected, False) = False Then Return False
        Application.DoEvents()
        Return True
    End Function

    ''' <summary>
    ''' Same as the overload above, then sends cmd_data straight after the command.
    ''' </summary>
    Private Function SendCommand(ByVal cmd As String, ByVal cmd_data() As Byte, ByVal bytes_expected As Int32) As Boolean
        response = Nothing
        If Port.SendCommand(cmd, bytes_expected, False) = False Then Return False
        Port.SendData(cmd_data)
        Application.DoEvents()
        Return True
    End Function

#Region "Hobbs Data"

    ''' <summary>
    ''' Reads counters 0, 1 and 2 into m_EDM_Hobs, m_Airframe_Hobs and m_Engine_Hobs. Offline,
    ''' nothing changes and False is returned.
    ''' </summary>
    Private Function ReadHobsData() As Boolean
        Try
            If Not m_offline Then
                m_EDM_Hobs = ReadHobsData("0")
                m_Airframe_Hobs = ReadHobsData("1")
                m_Engine_Hobs = ReadHobsData("2")
                Return True
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The reply is a count of seconds, so "36000" gives 10 hours. Offline, or when the send fails,
    ''' the result is 0.
    ''' </summary>
    Private Function ReadHobsData(ByVal Hobs_selector As Char) As Decimal
        Dim resp As String
        Dim retVal As Decimal = 0

        Try
            If Not m_offline Then
                If SendCommand("$HR" & Hobs_selector, -1) Then
                    resp = GetStringResponse()
                    retVal = CDec(Val(resp.Trim()) / 3600D)
                End If
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Hours become whole seconds, rounded half to even by Convert.ToInt32, right-aligned in ten
    ''' characters. For example, 12.5 hours with selector "1" sends "$HW1", then five spaces and
    ''' "45000", then a carriage return.
    ''' </summary>
    Private Function WriteHobsData(ByVal hrs As Decimal, ByVal Hobs_selector As Char) As Boolean
        Dim resp As String

        Try
            If Not m_offline Then
                resp = "$HW" & Hobs_selector
                Dim str As String = Convert.ToInt32(hrs * 3600).ToString().PadLeft(10, " ")
                resp &= str

                Thread.Sleep(25)
                Return SendCommand(resp & vbCr, 0)

            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

#End Region

    ''' <summary>
    ''' Works only online. For turbine units: an identity display table, 28 labels, limits and
    ''' display records, then the configuration's alarm values copied into the gauge limits. For
    ''' piston units: the display table is read with up to two tries, then 28 labels and limits and
    ''' 14 display records, and finally the MAP limit is synced. Read failures fall back to
    ''' defaults.
    ''' </summary>
    Private Function GetGaugeCfg() As Boolean
        Dim idx As Integer

        DbgOut("Reading gauge configuration")
        DbgOut("-----------------------------------------------")

        Try
            If Not m_offline Then
                Dim tries As Int16 = 2
                Dim display_cfg As DisplayCfgData

                If TurbineMode() Then
                    ' Identity table: slot n shows data item n.
                    Dim tbl(m_DspTblLen - 1) As Byte

                    For idx = 0 To m_DspTblLen - 1
                        tbl(idx) = idx
                    Next
                    m_DspTbl = tbl

                    Try
                        For idx = 0 To 27
                            m_Labels(idx) = ReadLabelData(idx)
                            m_Limits(idx) = ReadLimitData(idx)
                            m_Limits(idx).Sort()
                        Next
                    Catch ex As Exception
                    End Try

                    Try
                        For idx = 0 To 27
                            display_cfg = ReadDisplayCfgData(idx)

                            Try
                                If display_cfg IsNot Nothing Then
                                    ' Each record is stored under its own limit index rather than
                                    ' its slot, and SetGauge records which limit index the slot
                                    ' shows.
                                    m_Gauges(display_cfg.limit_idx) = New Gauge(display_cfg, m_Limits(display_cfg.limit_idx), m_Labels(display_cfg.limit_idx))
                                    m_Gauges(display_cfg.limit_idx).DisplayIndex = idx
                                    SetGauge(display_cfg.limit_idx, idx)

                                    DbgOut(m_Gauges(display_cfg.limit_idx).ToString)
                                    ProgressBarValue = m_Progress + 1
                                End If
                            Catch ex As Exception
                                MyStatus = "Invalid gauge(" & idx & ") data."
                                MyStatus = "Loading default gauge configuration"
                                LoadGaugeDefault(idx)
                            End Try
                        Next
                    Catch ex As Exception
                        If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
                        MyStatus = "Error reading display configuration (" & idx & ")"
                        MyStatus = "Loading default display configuration"
                        LoadDfltDisplay()
                    End Try

                    Try
                        ' The direction here is configuration to gauge: each call writes a
                        ' configuration value into the limit table, then pushes it back through
                        ' the one-argument overload.
                        SetHighLimit(0, m_Cfg.amp_lim, False)
                        SetHighLimit(20, m_Cfg.bat_hi, False)
                        SetHighLimit(21, m_Cfg.bat_hi, False)
                        SetLowLimit(20, m_Cfg.bat_lo, False)
                        SetLowLimit(21, m_Cfg.bat_lo, False)
                        SetLowLimit(4, m_Cfg.fp_lo, False)
                        SetHighLimit(4, m_Cfg.fp_hi, False)
                        SetHighLimit(13, m_Cfg.oilp_hi, False)
                        SetLowLimit(13, m_Cfg.oilp_lo, False)
                        SetHighLimit(12, m_Cfg.oilt_hi, False)
                        SetLowLimit(12, m_Cfg.oilt_lo, False)
                        SetLowLimit(15, m_Cfg.low_rem, False)
                        SetLowLimit(2, m_Cfg.low_end, False)
                    Catch ex As Exception
                    End Try
                Else
                    Do While tries > 0
                        SendCommand("$GR0A" & vbCr, m_DspTblLen)
                        m_DspTbl = GetResponse()

                        ' A missing reply logs a message; a reply of the wrong length just uses up
                        ' a try.
                        If m_DspTbl Is Nothing Then
                            MyStatus = "Error reading display map. Re-reading"
                        ElseIf m_DspTbl.Length = m_DspTblLen Then
                            Exit Do
                        End If
                        tries -= 1

                    Loop
                    ProgressBarValue += 5

                    ' Two failed reads load the whole default display.
                    If tries = 0 Then
                        MyStatus = "Error reading display configuration"
                        MyStatus = "Loading default display configuration"
                        LoadDfltDisplay()
                    Else
                        Try
                            For idx = 0 To 27
                                m_Labels(idx) = ReadLabelData(idx)
                                m_Limits(idx) = ReadLimitData(idx)
                                m_Limits(idx).Sort()
                                ProgressBarValue = m_Progress + 1
                            Next
                        Catch ex As Exception
                        End Try

                        Try
                            For idx = 0 To 13
                                display_cfg = ReadDisplayCfgData(idx)

                                Try
                                    If display_cfg IsNot Nothing Then
                                        m_Gauges(display_cfg.limit_idx) = New Gauge(display_cfg, m_Limits(display_cfg.limit_idx), m_Labels(display_cfg.limit_idx))
                                        m_Gauges(display_cfg.limit_idx).DisplayIndex = idx
                                        SetGauge(display_cfg.limit_idx, idx)

                                        DbgOut(m_Gauges(display_cfg.limit_idx).ToString)
                                        ProgressBarValue = m_Progress + 1
                                    End If
                                Catch ex As Exception
                                    MyStatus = "Invalid gauge(" & idx & ") data."
                                    MyStatus = "Loading default gauge configuration"
                                    LoadGaugeDefault(0)
                                End Try

                                ProgressBarValue += 1
                            Next
                        Catch ex As Exception
                            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
                            MyStatus = "Error reading display configuration (" & idx & ")"
                            MyStatus = "Loading default display configuration"
                            LoadDfltDisplay()
                        End Try
                    End If

                    Try
                        ' When HighLimitRequired(24) is true, map_lim is taken from gauge 14's
                        ' alarm point.
                        If HighLimitRequired(24) Then Globals.EDM.Cfg.map_lim = GetHighLimit(14)
                    Catch ex As Exception
                    End Try
                End If

                ProgressBarValue += 2
                Return True
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Turns a two-point table into three points, inserting value as the new low point: {0, 300}
    ''' with 50 becomes {0, 50, 300}. The band colours shift up by one, and the first band gets
    ''' colour &amp;HC3. Tables with any other point count are left alone.
    ''' </summary>
    Private Sub AddLowLimit(ByVal idx As Globals.MFD_MAP_IDX, ByVal value As Int32)
        Dim gauge As Gauge
        Dim limit As LimitData

        limit = Limits(idx)
        gauge = Gauges(idx)
        If limit.RangeCnt = 2 Then
            limit.RangeCnt = 3
            limit(2) = limit(1)
            limit(1) = value
            gauge.DispCfg.colors(1) = gauge.DispCfg.colors(0)
            gauge.DispCfg.colors(0) = &HC3
            m_LowLimitAdded = True
        End If
    End Sub

    ''' <summary>
    ''' A positive value is returned as is; zero or negative falls back to the gauge's own point.
    ''' GetLowLimitValue follows the same rule.
    ''' </summary>
    Private Function GetHighLimitValue(ByVal value As Int16, ByVal idx As Globals.MFD_MAP_IDX) As Int16
        Return IIf(value > 0, value, GetHighLimit(idx))
    End Function

    Private Function GetLowLimitValue(ByVal value As Int16, ByVal idx As Globals.MFD_MAP_IDX) As Int16
        Return IIf(value > 0, value, GetLowLimit(idx))
    End Function

    ''' <summary>
    ''' Returns True only for arrays of equal length with equal bytes. A Nothing array throws inside
    ''' and gives False. The first mismatch is logged with its position.
    ''' </summary>
    Private Function Compare(ByRef data1() As Byte, ByRef data2() As Byte) As Boolean
        Dim cnt As Integer
        Try
            If data1.Length = data2.Length Then
                For cnt = 0 To data2.Length - 1
                    If data1(cnt) <> data2(cnt) Then
                        If My.Settings.DebugLevel > 0 Then DbgOut("Compare error at " & cnt & " (" & data1(cnt).ToString & " <> " & data2(cnt).ToString & ")")
                        Return False
                    End If
                Next
                Return True
            End If
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

#Region "Label/Limit/Gauge data functions"

    ''' <summary>
    ''' The label group is "$GR5" plus a letter: index 0 is "A", 25 is "Z", and 26 and 27 continue
    ''' past "Z" in ASCII. Versions below 106 have no labels and give "", and three failed sends
    ''' give "???".
    ''' </summary>
    Private Function ReadLabelData(ByVal index As Int32) As String
        Dim tries As Int32

        Try
            Dim resp As String

            tries = 3

            If Version < 106 Then Return ""

            Do While tries > 0
                If SendCommand("$GR5" & Chr(index + Asc("A")) & vbCr, 8) Then
                    resp = GetStringResponse()
                    If resp IsNot Nothing Then
                        Return resp.Trim
                    End If
                End If
                tries -= 1
            Loop

        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return "???"
    End Function

    ''' <summary>
    ''' Indexes 0 to 13 use group 1 with letters A to N; indexes 14 to 27 use group 2 starting again
    ''' from A, so index 15 is "$GR2B". Only a 13-byte reply is accepted, with up to three tries,
    ''' otherwise Nothing.
    ''' </summary>
    Private Function ReadLimitData(ByVal index As Int32) As LimitData
        Dim tries As Int32
        Dim data() As Byte

        Try
            tries = 3

            Do While tries > 0
                If index < &HE Then
                    SendCommand("$GR1" & Chr(index + Asc("A")) & vbCr, 13)
                Else
                    SendCommand("$GR2" & Chr(index - &HE + Asc("A")) & vbCr, 13)
                End If
                data = GetResponse()
                If Not data Is Nothing Then
                    If data.Length = 13 Then
                        Return New LimitData(data)
                    End If
                End If
                tries -= 1
            Loop
        Catch ex As Exception
            DbgOut("Error reading limit(" & index.ToString & ") data. " & ex.ToString)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Uses the same split with groups 3 and 6 and 17-byte replies. A record whose first colour is
    ''' 0 is replaced by the default gauge for that index.
    ''' </summary>
    Private Function ReadDisplayCfgData(ByVal index As Int32) As DisplayCfgData
        Dim tries As Int32
        Dim data() As Byte
        Try
            tries = 3

            Do While tries > 0

                If index < &HE Then
                    SendCommand("$GR3" & Chr(index + Asc("A")) & vbCr, 17)
                Else
                    SendCommand("$GR6" & Chr(index - &HE + Asc("A")) & vbCr, 17)
                End If

                data = GetResponse()
                If Not data Is Nothing Then
                    If data.Length = 17 Then
                        Dim g As DisplayCfgData = New DisplayCfgData(data)
                        If g.colors(0) = 0 Then 'Bad data
                            LoadGaugeDefault(index)
                            Return m_Gauges(index).DispCfg
                        End If
                        Return g
                    End If
                End If
                tries -= 1
            Loop
        Catch ex As Exception
            DbgOut("Error reading gauge(" & index.ToString & ") data. " & ex.ToString)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Versions below 106 and a Nothing label count as saved. Blank labels below index 22 get the
    ''' global label. The text is padded to eight characters and only the first eight are sent, so
    ''' "OIL-T" becomes "OIL-T   ". Each attempt writes, reads back and compares, up to three times.
    ''' </summary>
    Private Function SaveLabelData(ByVal index As Int32, ByVal label As String) As Boolean
        Try
            Dim tries As Int32 = 3
            Dim idx As Int32 = index
            Dim data(7) As Byte
            Dim chk() As Byte

            If label Is Nothing Or Version < 106 Then Return True

            If label.Trim.Length = 0 And index < 22 Then
                label = Globals.GetLabel(index)
                DbgOut("Bad label @ index " & index.ToString & ". Replacing with " & label)
            End If

            label = label.PadRight(8, " ")
            For idx = 0 To 7
                data(idx) = Asc(label.Substring(idx, 1))
            Next

            Do While tries > 0
                Dim str As String = "$GW5" & Chr(index + Asc("A")) & vbCr
                SendCommand(str, 0)
                Thread.Sleep(10)
                Port.SendData(data, 10)
                SendCommand("$GR5" & Chr(index + Asc("A")), 8)
                chk = GetResponse()
                If Compare(chk, data) Then
                    DbgOut("Saved label: " & label)
                    Return True
                End If
                tries -= 1
            Loop
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The table is sorted before encoding. Groups and letters split at index 14, as in
    ''' ReadLimitData. Each attempt writes, reads back and compares, up to three tries.
    ''' </summary>
    Private Function SaveLimitData(ByVal index As Int32) As Boolean
        Try
            Dim tries As Int32 = 3
            Dim data() As Byte
            Dim g_idx As Int32
            Dim dir As String = "1"
            Dim chk() As Byte

            g_idx = index
            If index > &HD Then
                dir = "2"
                g_idx = index - &HE
            End If


            m_Limits(index).Sort()

            data = m_Limits(index).ToBytes()

            Do While tries > 0
                SendCommand("$GW" & dir & Chr(g_idx + Asc("A")) & vbCr, 13)
                Thread.Sleep(20)
                Port.SendData(data, 25)

                SendCommand("$GR" & dir & Chr(g_idx + Asc("A")) & vbCr, 13)
                chk = GetResponse()
                If Compare(chk, data) Then
                    Return True
                End If
                tries -= 1
            Loop
        Catch ex As Exception
            If (My.Settings.DebugLevel And DEBUG_FLAGS.EXCEPTIONS) <> 0 Then DbgOut(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' index is a display slot, and m_GaugeMap gives the gauge written there. Slots 0 to 13 use
    ''' group 3 and slots 14 and up use group 6; each is written, read back as 17 bytes and
    ''' compared, up to three times.
    ''' </summary>
    Private Function SaveDisplayCfgData(ByVal index As Int32) As Boolean
        Dim retries As Int32
        Dim data() As Byte
        Dim chk() As Byte
        Dim g As Int32

        Try
            retries = 3

            g = m_GaugeMap(index)
            If g = -1 Or g = 255 Then
                MessageBox.Show("Error!")
            End If
            data = m_Gauges(g).DispCfg.ToBytes()
            If Not AutoLoad Then StatusOut("Saving " & Gauges(m_GaugeMap(index)).Label & " gauge")
            DbgOut(Gauges(m_GaugeMap(index)).ToString())
            Do While retries > 0
                If index > 13 Then
                    SendCommand("$GW6" & Chr(index - &HE + Asc("A")) & vbCr, 0)
                    Thread.Sleep(40)
                    Port.SendData(data, 25)
                    SendCommand("$GR6" & Chr(index - &HE + Asc("A")) & vbCr, 17)
                Else
                    SendCommand("$GW3" & Chr(index + Asc("A")) & vbCr, 0)
                    Thread.Sleep(40)
                    Port.SendData(data, 25)
                    SendCommand("$GR3" & Chr(index + Asc("A")) & vbCr, 17)
                End If

                chk = GetResponse()
                If Compare(chk, data) Then
                    Return True
                End If
                retries -= 1
            Loop
        Catch ex As Exception
            DbgOut("Error saving gauge info: " & ex.ToString())
        End Try
        MyStatus = "Error saving gauge data(" & index & ")"
        Return False
    End Function

    ''' <summary>
    ''' Searches only the first m_GaugeCnt bytes.
    ''' </summary>
    Private Function FindIndex(ByRef data() As Byte, ByVal map_idx As Byte) As Boolean
        Dim idx As Int32

        For idx = 0 To m_GaugeCnt - 1
            If data(idx) = map_idx Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Builds the display table. The first 14 bytes are the map indexes of the gauges in slots 0 to
    ''' 13. The remaining bytes are filled with ascending map indexes, starting at AMPS1_MAP_IDX,
    ''' that do not appear in the first m_GaugeCnt bytes. Turbine configurations send the identity
    ''' table instead. The table is written with "$GW0A" and verified with "$GR0A".
    ''' </summary>
    Private Function Save900GaugeLayout() As Boolean
        Dim idx As Integer
        Dim map As Globals.DisplayMap
        Dim retries As Int32
        Dim data() As Byte
        Dim ref_data() As Byte
        Dim usedMap() As Boolean
        Dim reqdMap As Globals.DisplayMap
        Dim gauge As Gauge

        Try
            ReDim data(m_DspTblLen - 1)
            ReDim usedMap(51)
            retries = 3
            reqdMap = Globals.DisplayMap.AMPS1_MAP_IDX

            ' idx is still 0 here, so every byte of the table starts as &H80.
            For idx = idx To m_DspTblLen - 1
                usedMap(idx) = False
                data(idx) = &H80
            Next

            If m_Cfg.Turbine_EDM Then
                For idx = 0 To m_DspTblLen - 1
                    data(idx) = idx
                Next
                GoTo Write_Key
            End If

            StatusOut("Saving EDM900 layout")
            For idx = 0 To 13
                gauge = Nothing
                Try
                    gauge = Gauges(m_GaugeMap(idx))
                    map = GetMapIdx(gauge.DataIndex)
                    ' A map index used twice stops the slot loop: AutoLoad fails with a message,
                    ' otherwise the remaining positions are left to the filler loop below.
                    If usedMap(map) Then
                        If AutoLoad Then
                            MessageBox.Show("Failed to create key - bad DSPTBL.  Same gauge in more than one position?", "Key Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                        Exit For
                    End If
                    Try
                        StatusOut("Add data index (" & map & "), " & Gauges(m_GaugeMap(idx)).Label & ", at position " & idx)
                    Catch
                    End Try
                    data(idx) = map
                    usedMap(map) = True
                Catch ex As Exception
                    If AutoLoad Then
                        If map = Globals.DisplayMap.UNKNOWN_MAP_IDX Then
                            MessageBox.Show("Failed to create key - bad DSPTBL.  Bad gauge database record for " & gauge.Label, "Key Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            MessageBox.Show("Failed to create key - bad DSPTBL.  Same gauge in more than one position?", "Key Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        Return False
                    End If
                End Try
            Next

            ' idx continues from where the slot loop stopped, normally 14. For example, if the
            ' slots hold AMPS1_MAP_IDX and AMPS1_MAP_IDX + 1, position 14 gets AMPS1_MAP_IDX + 2.
            For idx = idx To m_DspTblLen - 1
                While FindIndex(data, reqdMap)
                    reqdMap += 1
                End While
                data(idx) = reqdMap
                Try
                    StatusOut("Add data index (" & reqdMap & ") at position " & idx)
                Catch
                End Try
                reqdMap += 1
            Next
Write_Key:
            Do While retries > 0
                SendCommand("$GW0A" & vbCr, 0)
                Thread.Sleep(40)
                Port.SendData(data, 25)
                SendCommand("$GR0A" & vbCr, m_DspTblLen)
                ref_data = GetResponse()
                If ref_data IsNot Nothing Then
                    If Compare(data, ref_data) Then Return True
                End If
                retries -= 1
            Loop
        Catch ex As Exception
            DbgOut("Error saving gauge mapping info: " & ex.ToString())
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Nothing is sent unless DisplayChanged is set. The order is: unlock, replace bad limit tables
    ''' with defaults, write the layout, then labels, limits and display records, then "$GW4A", and
    ''' wait for the unit. Any failed write returns False, while an exception on a single item is
    ''' logged and skipped.
    ''' </summary>
    Private Function SaveGaugeCfg() As Boolean
        Dim idx As Integer
        Dim limit As LimitData
        Dim outOfRange As Boolean

        Try
            ProgressBarValue = 0
            If Not DisplayChanged Then Return True

            ' Step 1 - save limit and gauge data
            MyStatus = "Writing display configuration"
            UnlockPrimary()

            For idx = 0 To 27
                Dim i As Int16
                outOfRange = False
                Try
                    limit = m_Limits(idx)

                    m_Limits(idx).Sort()
                    ' A table is bad if it has fewer than two or more than six points, any
                    ' descending pair after Sort, or a bottom not below the top. For example,
                    ' {100, 100} fails because 100 > 100 - 1.
                    If limit.RangeCnt < 2 Or limit.RangeCnt > 6 Then outOfRange = True

                    For i = 1 To limit.RangeCnt - 1
                        If limit(i) < limit(i - 1) Then outOfRange = True
                    Next
                    If limit(0) > limit(limit.RangeCnt - 1) - 1 Then outOfRange = True
                Catch ex As Exception
                    outOfRange = True
                End Try
                If outOfRange Then
                    Try
                        m_Limits(idx) = Dflt.Limits(idx)
                        m_Gauges(idx) = Dflt(idx)
                    Catch
                    End Try
                End If
            Next

            Try
                If Not Save900GaugeLayout() Then
                    Return False
                End If

            Catch ex As Exception
                DbgOut("Error saving gauge mapping info: " & ex.ToString())
            End Try
            ProgressBarValue = 10

            ' A failed label write ends the whole save with False.
            For idx = 0 To 27
                Try
                    Dim g As String = Gauges(idx).Label
                    If Not SaveLabelData(idx, g) Then
                        MyStatus = "Error saving gauge label data(" & CStr(idx) & ")"
                        DbgOut("Error saving gauge label data(" & CStr(idx) & ")")
                        Return False
                    End If
                Catch ex As Exception
                    DbgOut("Error saving limit info(" & idx & ") - " & ex.ToString())
                End Try
            Next

            ProgressBarValue = ProgressBarValue + 9

            For idx = 0 To 27
                Try
                    limit = m_Limits(idx)
                    StatusOut("Saving " & GetLabel(idx) & " " & limit.ToString)
                    If Not SaveLimitData(idx) Then
                        MyStatus = "Error saving limit data(" & CStr(idx) & ")"
                        DbgOut("Error saving limit data(" & CStr(idx) & ")")
                        Return False
                    End If
                    ProgressBarValue = ProgressBarValue + 1
                Catch ex As Exception
                    DbgOut("Error saving limit info(" & idx & ") - " & ex.ToString())
                End Try
            Next

            DbgOut("=======================" & Chr(13) & "Gauge Configuration" & Chr(13) & "=======================")

            ' Display records are written slot by slot for m_GaugeCnt slots, with a 40 ms pause
            ' after each.
            For idx = 0 To m_GaugeCnt - 1
                Try
                    If Not SaveDisplayCfgData(idx) Then
                        Return False
                    End If
                    Thread.Sleep(40)
                    ProgressBarValue = ProgressBarValue + 1
                Catch ex As Exception
                    DbgOut("Error saving gauge info(" & idx & ") - " & ex.ToString())
                End Try
                ProgressBarValue = ProgressBarValue + 1
            Next

            Thread.Sleep(100)
            ' "$GW4A" is sent after all the writes, then the unit gets up to 30 readiness checks.
            SendCommand("$GW4A" & vbCr, 0)
            MyStatus = "Display configuration saved."
            ProgressBarValue = m_Progress + 1
            Thread.Sleep(1000)

            For idx = 1 To 30
                If EDMReady() Then Exit For
            Next

            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Copies a change reported by the CfgData object into CfgDataChanged, unless data is being
    ''' loaded.
    ''' </summary>
    Private Sub m_Cfg_CfgChanged(ByVal changed As Boolean) Handles m_Cfg.CfgChanged
        If Not Globals.EDM.ReadingEDM And (CfgDataChanged <> changed) Then
            CfgDataChanged = changed
            If (My.Settings.DebugLevel And DEBUG_FLAGS.NV_DATA) <> 0 Then DbgOut("Cfg changed in Cfg class")
        End If
    End Sub

    ''' <summary>
    ''' Below build 107858, a CDT channel without an IAT channel counts; from that build, the
    ''' CRB_Enable flag decides. Exceptions give False.
    ''' </summary>
    Public Function CDT_is_CRB() As Boolean
        Try
            If Globals.EDM.FullVersion < 107858 Then
                If Globals.EDM.Cfg.CDT_Enable And (Not Globals.EDM.Cfg.IAT_Enable) Then
                    Return True
                End If
            Else
                If Globals.EDM.Cfg.CRB_Enable Then
                    Return True
                End If
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

End Class
