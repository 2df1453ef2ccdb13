''' <summary>
''' A wizard page that edits fuel-tank settings: four tank tables (left, right, left aux, right
''' aux), units, sensor type, number of calibration points, K factors and low-level alarms.
''' LoadFuelSettings copies EDM.Cfg into the controls, and SaveFuelSettings copies them back, checks
''' each enabled table and writes the alarm limits, returning False on the first failure. While the
''' user edits, the TableChanged handlers copy each table into EDM.Cfg at once and set
''' CfgDataChanged. The two TypeNumPts selectors are kept equal for sensor type and point count.
''' LoadingForm is the shared guard: handlers skip work while it is True, and many of them save it,
''' set it True and restore it around their own control updates so the events they cause are
''' ignored.
''' </summary>
Public Class WizFuel
    Inherits WizardPanel.WizardPanel

#Region "Class Level Definitions"
    ''' <summary>
    ''' True from construction until the end of LoadFuelSettings. Handlers read it to tell changes
    ''' made by code from changes made by the user, and several save, set and restore it around
    ''' their own control writes.
    ''' </summary>
    Dim LoadingForm As Boolean = True
    Dim FuelChanged As Boolean = False
    ''' <summary>
    ''' Holds the user's answer to the AdjustOK prompt. AskAdjustOK turns False after the first real
    ''' question, so later calls reuse this answer for the life of the page.
    ''' </summary>
    Dim GalsAdjustOK As Boolean = False
    Dim AskAdjustOK As Boolean = True
    ''' <summary>
    ''' Scale between stored alarm values and displayed ones: 10 when units_idx is 0 and 1
    ''' otherwise. For example, a stored low limit of 125 with units_idx 0 shows as 12.5, and 12.5
    ''' saves back as 125.
    ''' </summary>
    Dim units_factor As Double = 10

    ''' <summary>
    ''' The left values 128 and 192 fit inside LSW_MASK (192) and the right values 32 and 48 fit
    ''' inside RSW_MASK (48), so one left choice and one right choice add without overlap. For
    ''' example, left low plus right high is 128 + 48 = 176, which SaveFuelSettings stores in
    ''' FuelCfgBits.
    ''' </summary>
    Private Const LSW_MASK As Integer = 192
    Private Const RSW_MASK As Integer = 48
    Private Const NO_SWITCH As Integer = 0
    Private Const LEFT_HIGH As Integer = 192
    Private Const LEFT_LOW As Integer = 128
    Private Const RIGHT_HIGH As Integer = 48
    Private Const RIGHT_LOW As Integer = 32
    Private Const MAX_OHMS As Double = 999.9
    Private Const MIN_OHMS As Double = 0.1
    Private Const MAX_FREQ As Double = 7000
    Private Const MIN_FREQ As Double = 5
    Private Const MAX_VOLTS As Double = 5
    Private Const MIN_VOLTS As Double = 0.001

    ''' <summary>
    ''' The entry boxes are sized after InitializeComponent has created them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MainSize.SetSize(50, 20)
        AuxSize.SetSize(50, 20)
        BalAlarm.SetSize(40, 20)
        LVLAlarm.SetSize(50, 20)
        KF1.SetSize(50, 20)
        KF2.SetSize(50, 20)
    End Sub

    ''' <summary>
    ''' Prompts at most once, and never while LoadingForm is True. During loading AskAdjustOK stays
    ''' True, so the first real point-count change still asks. If the user answers No, or no
    ''' question has been asked yet, the result is the current GalsAdjustOK, which starts as False.
    ''' </summary>
    Private Function AdjustOK() As Boolean
        'If not asked yet, then prompt to adjust fuel levels for change in fuel tank configuration
        If AskAdjustOK Then 'only ask once
            If Not LoadingForm Then
                If MessageBox.Show("OK to adjust fuel levels for new configuration?", "Tank parameter change", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    GalsAdjustOK = True
                End If
                AskAdjustOK = False
            End If
        End If
        Return GalsAdjustOK
    End Function

    ''' <summary>
    ''' True only if each enabled tank has readings of at least 1 in points 0 and 1 and a nonzero
    ''' full quantity in point 1. Disabled tanks are skipped. A main tank fails only when its
    ''' quantity is exactly 0, while an aux tank fails for any quantity below 1, so 0.5 passes for a
    ''' main tank but not for an aux tank.
    ''' </summary>
    Public ReadOnly Property FuelCalEntered() As Boolean
        Get
            'Checks to see if a valid fuel calibration has 
            'been entered on all of the enabled fuel tanks
            'Zero calibration check
            Dim fuel_p As Integer
            Const MIN_FLVL As Integer = 1 'minimum fuel level for a calibration

            ' Only the first two points are checked, because two points is the smallest table the
            ' page builds.
            For fuel_p = 0 To 1
                If LTank.TankEnabled And LTank.Reading(fuel_p) < MIN_FLVL Then
                    Return False
                End If
                If RTank.TankEnabled And RTank.Reading(fuel_p) < MIN_FLVL Then
                    Return False
                End If
                If LAuxTank.TankEnabled And LAuxTank.Reading(fuel_p) < MIN_FLVL Then
                    Return False
                End If
                If RAuxTank.TankEnabled And RAuxTank.Reading(fuel_p) < MIN_FLVL Then
                    Return False
                End If
            Next
            If LTank.TankEnabled And LTank.Quantity(1) = 0 Then
                Return False
            End If
            If RTank.TankEnabled And RTank.Quantity(1) = 0 Then
                Return False
            End If
            If LAuxTank.TankEnabled And LAuxTank.Quantity(1) < 1 Then
                Return False
            End If
            If RAuxTank.TankEnabled And RAuxTank.Quantity(1) < 1 Then
                Return False
            End If

            Return True

        End Get
    End Property


    ''' <summary>
    ''' Reads and writes the text of the parent Wizard's status bar. The panel must be hosted
    ''' directly in a Wizard, or the cast or the status bar access throws.
    ''' </summary>
    Private Property Status() As String
        Set(ByVal Value As String)
            Dim parentWiz As Wizard = CType(Me.Parent, Wizard)
            parentWiz.StatusBar1.Text = Value
        End Set
        Get
            Dim parentWiz As Wizard = CType(Me.Parent, Wizard)
            Return parentWiz.StatusBar1.Text
        End Get
    End Property

    ''' <summary>
    ''' The values follow the SensorTypeIndex numbers that SetSensorType, SaveFuelSettings and
    ''' cboSensorType_SelectedIndexChanged use as plain integers.
    ''' </summary>
    Private Enum CBO_STYPE
        RESISITIVE = 0
        CAPACITIVE = 1
        VOLTS = 2
        NONE = 3
        AUTO_SEL = 4
    End Enum

#End Region


#Region "Private Sub/Functions"

    ''' <summary>
    ''' Copies the first NumPts points of Table into the control and takes the tank size from the
    ''' last copied quantity. For example, three points with quantities 0, 20 and 40 give a TankSize
    ''' of 40. TankSizeLocked is cleared first so the size can be written. An exception in the copy
    ''' is absorbed by the inner handler, and the control keeps whatever had been copied up to that
    ''' point.
    ''' </summary>
    Private Sub LoadFuelTable(ByRef TankCtl As WizardPanel.TankControl, ByRef Table() As CfgData.f_lvl_struct, ByVal NumPts As Integer)
        Dim fuel_p, lvl_cnt As Integer
        Try
            lvl_cnt = NumPts - 1
            Try
                TankCtl.TankSizeLocked = False
                For fuel_p = 0 To NumPts - 1
                    TankCtl.Quantity(fuel_p) = Table(fuel_p).val
                    TankCtl.Reading(fuel_p) = Table(fuel_p).rdg
                Next
                TankCtl.TankSize = Table(lvl_cnt).val
                ' The lock is set again from IsPrimary, so a primary configuration cannot be
                ' resized through the control.
                TankCtl.TankSizeLocked = EDM.Cfg.IsPrimary
            Catch eLoad As Exception

            End Try
        Catch ex As Exception
            MessageBox.Show("Error loading fuel table!  Check all values", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the page from EDM.Cfg with LoadingForm True, so the events raised by these assignments
    ''' do nothing. It runs on page entry and again whenever the units combo changes. The order is:
    ''' aux UI on older firmware, alarm boxes, tank enables, units and sensor type, alarms by
    ''' firmware level, point count, model-specific layout, labels, tables, and finally the locking
    ''' of controls by PrimaryCfgLocked.
    ''' </summary>
    Public Sub LoadFuelSettings()
        ' VERSIONS:
        ' V108.75 add support for auto fuel sensor selection
        Dim units_switch As Boolean
        Dim FuelUnits() As String
        Dim NumFuelPts As Integer
        Dim DeskTopFineTuneMode As Boolean

        Dim oper_ok As Boolean = False
        Dim ToolsMode As Boolean = False

        ' Indexed by cboUnits.SelectedIndex, so the units index must be 0 to 3. Any other value
        ' throws inside the outer Try and shows the load-error status.
        FuelUnits = New String() {"Gal", "Lbs", "Ltrs", "Kgs"}
        DeskTopFineTuneMode = False

        LoadingForm = True

        'Removes the aux tank tab page on earlier versions
        Try
            ' IndexOf returns -1 once the aux page has been removed, so repeated loads after a
            ' units change do not remove it twice.
            If EDM.FullVersion < 107880 Then
                Dim index As Integer = TabControl1.TabPages.IndexOf(AuxTankInfo)
                If index >= 0 Then TabControl1.TabPages.RemoveAt(index)
                cbAuxTankAlarm.Visible = False
                AuxLowAlarmUnits.Visible = False
                AuxLVLAlarm.Visible = False
            End If
            ' Runs before the tank enables are read from Cfg, so it uses the controls' current
            ' TankEnabled: the designer value on the first load, and the previous state on a
            ' reload.
            CheckAuxAlarm()
        Catch ex As Exception
        End Try

        CheckTankAlarm()

        Try
            KF2Label.Visible = EDM.Cfg.Differential_Fuel_Enable
            KF2.Visible = EDM.Cfg.Differential_Fuel_Enable
        Catch ex As Exception
        End Try

        'Set forward/aft menu default to off
        TabControl1.SelectedIndex = 0

        ' The fore/aft options are hidden while either aux tank is enabled. This is also decided
        ' from the control state before this load refreshes it.
        units_switch = (LAuxTank.TankEnabled Or RAuxTank.TankEnabled)

        LTank.ForAftVisible = Not units_switch
        RTank.ForAftVisible = Not units_switch

        'Cheap way to detect desktop mode
        If (My.Settings.DebugLevel And &H80) = 0 Then
            ' DeskTopFineTuneMode is True only for model 950 with bit &H80 of DebugLevel clear. It
            ' relaxes the alarm branch below and keeps the main tanks visible.
            If EDM.ModelNumber = 950 Then DeskTopFineTuneMode = True
        End If

        Try 'load EDM configuration settings into selectors

            ' Reset on every load so a units change takes effect: 10 for units_idx 0, otherwise 1.
            units_factor = 10
            If EDM.Cfg.units_idx > 0 Then units_factor = 1

        
            LTank.TankEnabled = EDM.Cfg.LVLL_Enable
            RTank.TankEnabled = EDM.Cfg.LVLR_Enable
            LTank.FuelUnitsType = EDM.Cfg.units_idx
            RTank.FuelUnitsType = EDM.Cfg.units_idx
            LTank.FuelSensorType = EDM.Cfg.fuel_sensor_type
            RTank.FuelSensorType = EDM.Cfg.fuel_sensor_type


            LAuxTank.TankEnabled = EDM.Cfg.LVLL_Aux_Enable
            RAuxTank.TankEnabled = EDM.Cfg.LVLR_Aux_Enable
            LAuxTank.FuelUnitsType = EDM.Cfg.units_idx
            RAuxTank.FuelUnitsType = EDM.Cfg.units_idx
            LAuxTank.FuelSensorType = EDM.Cfg.fuel_sensor_type
            RAuxTank.FuelSensorType = EDM.Cfg.fuel_sensor_type

            MainSize.Value = EDM.Cfg.main_tank
            AuxSize.Value = EDM.Cfg.aux_tank

            SetSensorType(TypeNumPts1, EDM.Cfg.fuel_sensor_type)
            SetSensorType(TypeNumPts2, EDM.Cfg.fuel_sensor_type)

            EDM.Cfg.FuelCalState = CfgData.FUEL_CAL_STATE.AUTO_FUEL_CAL_COMPLETE
            If EDM.ModelNumber = 950 Then oper_ok = False

            ' The balance alarm is cleared in Cfg and on screen at each load. Only
            ' SaveFuelSettings writes it back, from cbBalAlarm.
            EDM.Cfg.FuelBalAlarm = 0
            cbBalAlarm.Checked = False
            BalAlarm.Enabled = False

            Try 'loading fuel alarm info

                ' Per-tank alarm controls need a firmware level above 107775 and no desktop
                ' fine-tune mode. Otherwise the older layout is shown with the picture, and all
                ' alarm boxes are unchecked.
                If EDM.FullVersion > 107775 And Not DeskTopFineTuneMode Then

                    ' With a locked primary configuration, the alarm values come from the EDM low
                    ' limits (6 and 7 for turbine, 12 and 13 otherwise), divided by units_factor,
                    ' and the checkboxes are forced on.
                    If Globals.PrimaryCfgLocked() Then 'At this revision or above, allows each tank to have a different low level alarm
                        If EDM.Cfg.Turbine_EDM Then
                            LoadAlarmCtl(LVLAlarm, EDM.GetLowLimit(6) / units_factor, Not Globals.OnDisplay(Globals.MFD_MAP_IDX.EGT_MAP_IDX), EDM.Cfg.LVLL_Primary)
                        Else
                            LoadAlarmCtl(LVLAlarm, EDM.GetLowLimit(12) / units_factor, Not Globals.OnDisplay(Globals.MFD_MAP_IDX.LTL_MAP_IDX), EDM.Cfg.LVLL_Primary)
                        End If
                        cbTankAlarm.Checked = True

                        ' The second alarm is loaded only when the EDM reports more than two fuel
                        ' tanks.
                        If EDM.FuelTankCnt > 2 Then
                            If EDM.Cfg.Turbine_EDM Then
                                LoadAlarmCtl(AuxLVLAlarm, EDM.GetLowLimit(7) / units_factor, Not Globals.OnDisplay(Globals.MFD_MAP_IDX.FF_MAP_IDX), EDM.Cfg.LVLR_Primary)
                            Else
                                LoadAlarmCtl(AuxLVLAlarm, EDM.GetLowLimit(13) / units_factor, Not Globals.OnDisplay(Globals.MFD_MAP_IDX.RTL_MAP_IDX), EDM.Cfg.LVLR_Primary)
                            End If
                            cbAuxTankAlarm.Checked = True

                        End If

                    Else
                        If EDM.FullVersion < 107880 Then
                            ' On older firmware a single stored value serves both tanks. Only 1 to
                            ' 254 counts as an active alarm, and 0 or 255 shows as 0 with the box
                            ' unchecked.
                            If EDM.Cfg.LowLVLLAlarm > 0 And EDM.Cfg.LowLVLLAlarm < 255 Then
                                LVLAlarm.Value = EDM.Cfg.LowLVLLAlarm / units_factor
                                cbTankAlarm.Checked = True
                            Else
                                LVLAlarm.Value = 0
                                cbTankAlarm.Checked = False
                            End If
                            LowAlarmUnits.Enabled = cbTankAlarm.Checked
                            LVLAlarm.Enabled = cbTankAlarm.Checked
                        Else
                            ' Newer firmware keeps separate main and aux values and enable flags,
                            ' so each box follows its own flag.
                            LVLAlarm.Value = EDM.Cfg.LowLVLLAlarm / units_factor
                            AuxLVLAlarm.Value = EDM.Cfg.LowLVLRAlarm / units_factor
                            cbTankAlarm.Checked = EDM.Cfg.LVLL_Alarm_Enable
                            cbAuxTankAlarm.Checked = EDM.Cfg.LVLR_Alarm_Enable
                            AuxLowAlarmUnits.Enabled = cbAuxTankAlarm.Checked
                            AuxLVLAlarm.Enabled = cbAuxTankAlarm.Checked
                        End If
                    End If

                    LVLAlarm.Enabled = cbTankAlarm.Checked
                    Me.Picture.Visible = False
                    Me.cbAlarms.Visible = True

                Else            'Earlier versions did not allow individual fuel alarms

                    Me.Picture.Visible = True
                    Me.cbAlarms.Visible = False

                    ' The stored low alarms are cleared only while a connection to the EDM is
                    ' open.
                    If EDM.IsOpen Then
                        EDM.Cfg.LowLVLLAlarm = 0
                        EDM.Cfg.LowLVLRAlarm = 0
                    End If       'clear out fuel low level alarms in local copy

                    cbTankAlarm.Checked = False
                    cbAuxTankAlarm.Checked = False
                    cbBalAlarm.Checked = False
                End If
            Catch ExLoadAlarm As Exception

            End Try

            Try 'find out how many tank cal points have already been entered

                ' The point count is the largest FuelLvlCount of the four tables. For example,
                ' counts of 3, 2, 0 and 4 give 4. If every table is empty the result is 0, and
                ' that is passed to the selectors as it is. If an exception occurs, both selectors
                ' fall back to 2.
                Dim lft_cnt, lft_aux_cnt, rht_cnt, rht_aux_cnt As Integer

                lft_cnt = FuelLvlCount(EDM.Cfg.lvl_lft)
                rht_cnt = FuelLvlCount(EDM.Cfg.lvl_rht)
                lft_aux_cnt = FuelLvlCount(EDM.Cfg.lvl_lft_aux)
                rht_aux_cnt = FuelLvlCount(EDM.Cfg.lvl_rht_aux)
                ' get user selected data cal value if we are on the range of 2-5
                NumFuelPts = IIf(lft_cnt > rht_cnt, lft_cnt, rht_cnt)
                NumFuelPts = IIf(lft_aux_cnt > NumFuelPts, lft_aux_cnt, NumFuelPts)
                NumFuelPts = IIf(rht_aux_cnt > NumFuelPts, rht_aux_cnt, NumFuelPts)


                TypeNumPts1.NumPts = NumFuelPts
                TypeNumPts2.NumPts = NumFuelPts
                ' Read back from the selector rather than from NumFuelPts, so Cfg stores whatever
                ' count the control holds.
                EDM.Cfg.fuel_sensor_pts = TypeNumPts1.NumPts


            Catch ex As Exception 'establish the default of 2 pts
                TypeNumPts1.NumPts = 2
                TypeNumPts2.NumPts = 2
            End Try

            ' For model 950 outside fine-tune mode, the main tanks are disabled and hidden, and
            ' both point selectors are set to 2 and hidden.
            If EDM.ModelNumber = 950 And Not DeskTopFineTuneMode Then
                'set the forward and aft tanks to the default conditions if EDM700 and not fine tune mode
                LTank.TankEnabled = False
                RTank.TankEnabled = False
                LTank.Visible = False
                RTank.Visible = False
                btnClear.Visible = False
                TypeNumPts1.NumPts = 2
                TypeNumPts1.Visible = False
                TypeNumPts2.NumPts = 2
                TypeNumPts2.Visible = False
            Else
                LTank.TankEnabled = EDM.Cfg.LVLL_Enable
                RTank.TankEnabled = EDM.Cfg.LVLR_Enable
                'if twin tanks, ie, both fwd and aft have been combined, remove the fore/aft options 
                If EDM.Cfg.TwinLeft Then
                    LTank.Text = "LFT MAIN"
                    RTank.Text = "LFT AUX"
                    LTank.ForAftVisible = False
                    RTank.ForAftVisible = False
                ElseIf EDM.Cfg.TwinRight Then
                    LTank.Text = "RHT MAIN"
                    RTank.Text = "RHT AUX"
                    LTank.ForAftVisible = False
                    RTank.ForAftVisible = False
                Else
                    If EDM.Cfg.DisplayForeAftTanks Then
                        LTank.Text = "LEFT TANK"
                        RTank.Text = "RIGHT TANK"
                        LTank.ForAftVisible = True
                        RTank.ForAftVisible = True
                        LTank.ForAftChecked = EDM.Cfg.LVLL_Enable
                        RTank.ForAftChecked = EDM.Cfg.LVLR_Enable
                    End If
                End If
            End If
            ' This raises SelectedIndexChanged, but LoadingForm is still True, so the handler does
            ' not start another load.
            cboUnits.SelectedIndex = EDM.Cfg.units_idx

            KF1.Value = EDM.Cfg.kf1
            KF2.Value = EDM.Cfg.kf2

            UpdateTankNames()

            lblMain.Text = FuelUnits(cboUnits.SelectedIndex)
            lblAux.Text = FuelUnits(cboUnits.SelectedIndex)
            LowAlarmUnits.Text = FuelUnits(cboUnits.SelectedIndex) & " Remaining (each tank)"

            Try

                ' The count is taken again after the model branch, so this value is what the
                ' selectors and the tables end with, including for model 950.
                Dim lft_cnt, rht_cnt, lft_aux_cnt, rht_aux_cnt As Integer

                lft_cnt = FuelLvlCount(EDM.Cfg.lvl_lft)
                rht_cnt = FuelLvlCount(EDM.Cfg.lvl_rht)
                lft_aux_cnt = FuelLvlCount(EDM.Cfg.lvl_lft_aux)
                rht_aux_cnt = FuelLvlCount(EDM.Cfg.lvl_rht_aux)
                ' get user selected data cal value if we are on the range of 2-5

                NumFuelPts = IIf(lft_cnt > rht_cnt, lft_cnt, rht_cnt)
                NumFuelPts = IIf(lft_aux_cnt > NumFuelPts, lft_aux_cnt, NumFuelPts)
                NumFuelPts = IIf(rht_aux_cnt > NumFuelPts, rht_aux_cnt, NumFuelPts)


                TypeNumPts1.NumPts = NumFuelPts
                TypeNumPts2.NumPts = NumFuelPts


            Catch ex As Exception 'establish the default of 2 pts
                TypeNumPts1.NumPts = 2
                TypeNumPts2.NumPts = 2
            End Try

            ' All four tank controls get the main selector's count. Main tables load with
            ' TypeNumPts1 and aux tables with TypeNumPts2, which the handlers keep equal.
            EnablePts(TypeNumPts1.NumPts)
            LoadFuelTable(LTank, EDM.Cfg.lvl_lft, TypeNumPts1.NumPts)
            LoadFuelTable(RTank, EDM.Cfg.lvl_rht, TypeNumPts1.NumPts)
            LoadFuelTable(LAuxTank, EDM.Cfg.lvl_lft_aux, TypeNumPts2.NumPts)
            LoadFuelTable(RAuxTank, EDM.Cfg.lvl_rht_aux, TypeNumPts2.NumPts)
            Status = "Fuel tank data loaded"

        Catch ex As Exception
            Status = "Error loading fuel tank data page"
            ' Blocks the UI thread for one second after the error status is posted.
            Threading.Thread.Sleep(1000)
        End Try

        ' A locked primary configuration leaves the page read-only: clear, alarms, units, tanks
        ' and sensor type are all disabled, and the read buttons are hidden.
        If PrimaryCfgLocked() Then
            'Temporary until LVLL_Enable etc can be set in alternate system
            btnClear.Visible = False
            cbTankAlarm.Enabled = False
            cbAuxTankAlarm.Enabled = False
            LVLAlarm.Enabled = False
            AuxLVLAlarm.Enabled = False
            cboUnits.Enabled = False
            LTank.Enabled = False
            RTank.Enabled = False
            LAuxTank.Enabled = False
            RAuxTank.Enabled = False
            TypeNumPts1.SensorTypeLocked = True
            TypeNumPts2.SensorTypeLocked = True
            TypeNumPts1.ButtonsVisible = False
            TypeNumPts2.ButtonsVisible = False
        Else
            LTank.Enabled = True
            RTank.Enabled = True
            LAuxTank.Enabled = True
            RAuxTank.Enabled = True
            ' The aux alarm box follows the left aux tank only; the right aux enable does not
            ' affect it.
            cbAuxTankAlarm.Checked = LAuxTank.TankEnabled
            TypeNumPts1.SensorTypeLocked = False
            TypeNumPts2.SensorTypeLocked = False
            ' The read buttons start hidden and disabled in the designer; an editable page offers
            ' them, and NumPts is set again to hide those past the point count.
            TypeNumPts1.ButtonsVisible = True
            TypeNumPts2.ButtonsVisible = True
            TypeNumPts1.ButtonsEnabled = True
            TypeNumPts2.ButtonsEnabled = True
            TypeNumPts1.NumPts = TypeNumPts1.NumPts
            TypeNumPts2.NumPts = TypeNumPts2.NumPts
        End If


        Try
            gbFuelLevel.Text = "Fuel Level Parameters "
        Catch exTotal As Exception
        End Try
        ' Cleared last; any control events after this point are treated as user edits.
        LoadingForm = False

    End Sub

    ''' <summary>
    ''' Main and aux tanks always show the same number of points.
    ''' </summary>
    Private Sub EnablePts(ByVal NumPts As Integer)

        LTank.NumPts = NumPts
        RTank.NumPts = NumPts
        LAuxTank.NumPts = NumPts
        RAuxTank.NumPts = NumPts

    End Sub

    ''' <summary>
    ''' Places the interior quantities evenly between the first and last point. The span is first
    ''' converted with CInt, so a fractional span is rounded. For example, with cnt 4, first 0 and
    ''' last 40, points 1 and 2 become 13.32 and 26.68. A cnt of 2, or anything outside 3 to 5,
    ''' leaves the table unchanged.
    ''' </summary>
    Private Sub FillValueGaps(ByRef lvls() As CfgData.f_lvl_struct, ByVal cnt As Integer)
        Dim delta_val As Integer

        Select Case cnt
            Case 3
                delta_val = CInt(lvls(2).val - lvls(0).val)
                lvls(1).val = lvls(0).val + 0.5 * delta_val

            Case 4
                delta_val = CInt(lvls(3).val - lvls(0).val)
                lvls(1).val = lvls(0).val + 0.333 * delta_val
                lvls(2).val = lvls(0).val + 0.667 * delta_val

            Case 5
                delta_val = CInt(lvls(4).val - lvls(0).val)
                lvls(1).val = lvls(0).val + 0.25 * delta_val
                lvls(2).val = lvls(0).val + 0.5 * delta_val
                lvls(3).val = lvls(0).val + 0.75 * delta_val

        End Select

    End Sub

    ''' <summary>
    ''' Does the same as FillValueGaps for readings, with the span held in an Integer. For example,
    ''' 5 points with readings 100 and 400 give 175, 250 and 325 for points 1 to 3.
    ''' </summary>
    Private Sub FillRdgGaps(ByRef lvls() As CfgData.f_lvl_struct, ByVal cnt As Integer)
        Dim delta_rdg As Integer


        Select Case cnt
            Case 3
                delta_rdg = lvls(2).rdg - lvls(0).rdg
                lvls(1).rdg = lvls(0).rdg + 0.5 * delta_rdg

            Case 4
                delta_rdg = lvls(3).rdg - lvls(0).rdg
                lvls(1).rdg = lvls(0).rdg + 0.333 * delta_rdg
                lvls(2).rdg = lvls(0).rdg + 0.667 * delta_rdg

            Case 5
                delta_rdg = lvls(4).rdg - lvls(0).rdg
                lvls(1).rdg = lvls(0).rdg + 0.25 * delta_rdg
                lvls(2).rdg = lvls(0).rdg + 0.5 * delta_rdg
                lvls(3).rdg = lvls(0).rdg + 0.75 * delta_rdg

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds a table for a new point count while keeping its top reading and the tank size.
    ''' Readings are packed toward slot 0 first, and the last counted reading moves to slot NumPts-1
    ''' with tanksize as its quantity. Later slots are zeroed and the middle is interpolated. For
    ''' example, readings 50, 200, 350 with quantities 0, 20, 40 spread to 5 points with tanksize 40
    ''' give readings 50, 125, 200, 275, 350 and quantities 0, 10, 20, 30, 40.
    ''' </summary>
    Private Sub SpreadFuel(ByRef TankCtl As WizardPanel.TankControl, ByRef lvls() As CfgData.f_lvl_struct, _
     ByVal tanksize As Decimal, ByVal NumPts As Integer)

        Dim fuel_p, lvl_cnt As Integer
        Dim factor As Short

        SortFuelValues(lvls)
        lvl_cnt = FuelLvlCount(lvls) - 1
        ' With fewer than two counted points, slot 1 supplies the top reading.
        If lvl_cnt < 1 Then lvl_cnt = 1

        Select Case NumPts
            Case 2
                lvls(1).rdg = lvls(lvl_cnt).rdg
                lvls(1).val = tanksize
                lvls(2).rdg = 0
                lvls(2).val = 0
                lvls(3).rdg = 0
                lvls(3).val = 0
                lvls(4).rdg = 0
                lvls(4).val = 0
            Case 3
                lvls(2).rdg = lvls(lvl_cnt).rdg
                lvls(2).val = tanksize
                lvls(3).rdg = 0
                lvls(3).val = 0
                lvls(4).rdg = 0
                lvls(4).val = 0
            Case 4
                lvls(3).rdg = lvls(lvl_cnt).rdg
                lvls(3).val = tanksize
                lvls(4).rdg = 0
                lvls(4).val = 0
            Case 5
                lvls(4).rdg = lvls(lvl_cnt).rdg
                lvls(4).val = tanksize
        End Select

        ' Interpolation needs slot 0 and slot NumPts-1 set, which the Select above has just done.
        FillValueGaps(lvls, NumPts)
        FillRdgGaps(lvls, NumPts)

        Try

            factor = IIf(EDM.Cfg.units_idx > 0, 1, 10)
            lvl_cnt = NumPts - 1
            ' The lvls array is the caller's EDM.Cfg table passed ByRef, so Cfg is already
            ' updated; these writes only refresh the control.
            TankCtl.TankSizeLocked = False
            Try
                For fuel_p = 0 To lvl_cnt
                    TankCtl.Quantity(fuel_p) = lvls(fuel_p).val
                    TankCtl.Reading(fuel_p) = lvls(fuel_p).rdg
                Next
                ' Lets pending window messages run before the size is set. The caller has set
                ' LoadingForm, so handlers raised by those messages skip their work.
                Application.DoEvents()
                TankCtl.TankSize = tanksize
            Catch eLoad As Exception

            End Try
            TankCtl.TankSizeLocked = EDM.Cfg.IsPrimary

        Catch ex As Exception
            MessageBox.Show("Error loading fuel table!  Check all values", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the slots among all five whose reading and quantity are both above zero, and they
    ''' need not be adjacent. A slot-0 empty-tank point (reading above zero, quantity 0) adds one,
    ''' but only when some other slot was counted. For example, (80,0), (300,25) counts 2, while
    ''' (80,0) alone counts 0. Slots that are Nothing are skipped. An exception, such as a missing
    ''' array or one shorter than five, returns 0.
    ''' </summary>
    Private Function FuelLvlCount(ByRef lvls() As CfgData.f_lvl_struct) As Integer
        Dim i, NumLvls As Integer
        Try
            NumLvls = 0
            For i = 4 To 0 Step -1
                If Not lvls(i) Is Nothing Then
                    If lvls(i).rdg > 0 And lvls(i).val > 0 Then
                        NumLvls += 1
                    End If
                End If
            Next
            If NumLvls > 0 Then
                If lvls(0).rdg > 0 And lvls(0).val = 0 Then NumLvls += 1
            End If
            Return NumLvls
        Catch
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Moves each nonzero reading down into an empty slot below it and zeroes the slot it left, so
    ''' gaps close while nonzero entries keep their order. Five passes over slots 4 to 1 are enough
    ''' to pack five slots. For example, readings 50, 0, 0, 300, 0 become 50, 300, 0, 0, 0 in the
    ''' first pass.
    ''' </summary>
    Private Sub SortFuelValues(ByRef lvls() As CfgData.f_lvl_struct)
        Dim i, p As Integer

        For p = 1 To 5

            For i = 4 To 1 Step -1
                If lvls(i).rdg > lvls(i - 1).rdg And lvls(i - 1).rdg = 0 Then  'must be zero reference level to move up

                    'swap lower value with higher value
                    lvls(i - 1).rdg = lvls(i).rdg
                    lvls(i - 1).val = lvls(i).val
                    'zero out the higher entry
                    lvls(i).rdg = 0
                    lvls(i).val = 0
                End If
            Next

        Next

    End Sub

    ''' <summary>
    ''' Converts the displayed alarms back to stored units with units_factor and writes them to Cfg
    ''' and to the EDM low limits. Below firmware 107880, one value feeds both limits when checked,
    ''' and an unchecked box only zeroes Cfg. Otherwise the second limit takes the aux value when
    ''' any aux tank is enabled, and the main value when none is.
    ''' </summary>
    Private Sub SaveTankAlarms()
        If EDM.FullVersion < 107880 Then
            If cbTankAlarm.Checked Then
                EDM.Cfg.LowLVLLAlarm = CInt(LVLAlarm.Value * units_factor)
                EDM.Cfg.LowLVLRAlarm = CInt(LVLAlarm.Value * units_factor)
                If EDM.Cfg.Turbine_EDM Then
                    EDM.SetLowLimit(6, LVLAlarm.Value * units_factor, False)
                    EDM.SetLowLimit(7, LVLAlarm.Value * units_factor, False)
                Else
                    EDM.SetLowLimit(12, LVLAlarm.Value * units_factor, False)
                    EDM.SetLowLimit(13, LVLAlarm.Value * units_factor, False)
                End If
            Else
                EDM.Cfg.LowLVLLAlarm = 0
                EDM.Cfg.LowLVLRAlarm = 0
            End If
        Else
            EDM.Cfg.LowLVLLAlarm = CInt(LVLAlarm.Value * units_factor)
            EDM.Cfg.LVLL_Alarm_Enable = cbTankAlarm.Checked
            If LAuxTank.TankEnabled Or RAuxTank.TankEnabled Then
                EDM.Cfg.LowLVLRAlarm = CInt(AuxLVLAlarm.Value * units_factor)
                EDM.Cfg.LVLR_Alarm_Enable = cbAuxTankAlarm.Checked
            Else
                EDM.Cfg.LowLVLRAlarm = CInt(LVLAlarm.Value * units_factor)
                EDM.Cfg.LVLR_Alarm_Enable = cbTankAlarm.Checked
            End If
            If EDM.Cfg.Turbine_EDM Then
                EDM.SetLowLimit(6, EDM.Cfg.LowLVLLAlarm, False)
                EDM.SetLowLimit(7, EDM.Cfg.LowLVLRAlarm, False)
            Else
                EDM.SetLowLimit(12, EDM.Cfg.LowLVLLAlarm, False)
                EDM.SetLowLimit(13, EDM.Cfg.LowLVLRAlarm, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A tank counts as configured when every used reading reaches a minimum set by sensor type and
    ''' the last quantity is above the first. The minimum is 1 by default, 0.1 for type 1, 5 for
    ''' type 2 and 0.001 for type 4. For example, with type 2 a reading of 4.9 fails. A disabled
    ''' tank returns False only if the table checks pass.
    ''' </summary>
    Private Function IsTankConfigured(ByRef tank As WizardPanel.TankControl) As Boolean
        Dim TankEnabled As Boolean = tank.TankEnabled
        Dim lvl_rdg As Decimal = CDec(1)
        Dim i As Integer

        Select Case tank.FuelSensorType
            Case 1   'capacitive
                lvl_rdg = CDec(0.1)
            Case 2   'volts
                lvl_rdg = 5
            Case 4   'resistive
                lvl_rdg = CDec(0.001)
        End Select
        'Check for valid readings entered for enabled tanks

        For i = 0 To tank.NumPts - 1
            If tank.Reading(i) < lvl_rdg Then
                Return False
            End If
        Next

        ' Check last quanitity against the first, if they're not the same then configured correctly
        If tank.Quantity(tank.NumPts - 1) <= tank.Quantity(0) Then
            Return False
        End If

        Return TankEnabled

    End Function

    ''' <summary>
    ''' Zeroes all five slots and then copies the first TypeNumPts1.NumPts points, so stale points
    ''' beyond the count are dropped. Aux tanks use the main selector's count, which the handlers
    ''' keep equal to the aux one. CShort rounds each reading and throws for values outside the
    ''' Short range; SaveFuelSettings catches that.
    ''' </summary>
    Private Sub UpdateEntries(ByRef tank As WizardPanel.TankControl, ByRef flvl() As CfgData.f_lvl_struct)

        Dim num_pts As Integer
        Dim i As Integer

        num_pts = TypeNumPts1.NumPts
        For i = 0 To 4
            flvl(i).rdg = 0
            flvl(i).val = 0
        Next

        For i = 0 To num_pts - 1
            flvl(i).rdg = CShort(tank.Reading(i))
            flvl(i).val = tank.Quantity(i)
        Next

    End Sub

    ''' <summary>
    ''' A table with exactly one counted level is rejected. The direction is set by comparing slots
    ''' 0 and 1, and each later slot must keep that direction, with equal neighbours allowed. The
    ''' first all-zero slot ends the check as valid. For example, 400, 300, 150, 0 passes and 100,
    ''' 300, 200 fails. Exceptions are absorbed, and the result is then True.
    ''' </summary>
    Private Function ValidReadings(ByRef tbl() As CfgData.f_lvl_struct) As Boolean

        Dim i As Integer
        Dim reverse_flag As Boolean = False
        Dim lvls As Integer

        lvls = FuelLvlCount(tbl)
        If lvls = 1 Then Return False

        Try
            reverse_flag = IIf(tbl(0).rdg > tbl(1).rdg, True, False)
            For i = 1 To 4

                If Not tbl(i) Is Nothing Then

                    If tbl(i).rdg = 0 And tbl(i).val = 0 Then Return True 'invalid(this is ok for last reading)

                    If reverse_flag Then
                        If tbl(i - 1).rdg < tbl(i).rdg Then Return False
                    Else
                        If tbl(i - 1).rdg > tbl(i).rdg Then Return False
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
        Return True

    End Function

    ''' <summary>
    ''' Checks quantities with the same direction and stopping rules that ValidReadings applies to
    ''' readings. For example, quantities 0, 20, 15 fail.
    ''' </summary>
    Private Function ValidQuantities(ByRef tbl() As CfgData.f_lvl_struct) As Boolean
        Dim reverse_flag As Boolean = False
        Dim lvls As Integer

        lvls = FuelLvlCount(tbl)
        If lvls = 1 Then Return False

        Try

            reverse_flag = IIf(tbl(0).val > tbl(1).val, True, False)
            For i As Integer = 1 To 4

                If Not tbl(i) Is Nothing Then

                    If tbl(i).rdg = 0 And tbl(i).val = 0 Then Return True 'invalid reading (this is ok for last reading)

                    If reverse_flag Then
                        If tbl(i - 1).val < tbl(i).val Then Return False
                    Else
                        If tbl(i - 1).val > tbl(i).val Then Return False
                    End If
                End If
            Next

        Catch ex As Exception

        End Try

        Return True

    End Function


    ''' <summary>
    ''' Writes the page to EDM.Cfg and returns False with a message on the first problem. The order
    ''' is: enables, units and K factors, sensor type, tables, sizes, table checks, then alarms.
    ''' Auto sensor selection is rejected before any table is copied. Tables are copied before they
    ''' are checked, so a False result from a check leaves the copied entries in Cfg. Any exception
    ''' sets the error status and returns False.
    ''' </summary>
    Public Function SaveFuelSettings() As Boolean
        Dim L_O8 As Integer

        Dim FuelFactor As Decimal = 10    'factor used to convert data for resistive sensors

        Try

            FuelFactor = CDec(10)
            ' units_factor is only lowered here, from the units index Cfg holds before the combo's
            ' value is stored below; LoadFuelSettings sets it back to 10.
            If EDM.Cfg.units_idx > 0 Then units_factor = 1
            EDM.Cfg.LVLL_Enable = LTank.TankEnabled
            EDM.Cfg.LVLR_Enable = RTank.TankEnabled
            EDM.Cfg.LVLL_Aux_Enable = LAuxTank.TankEnabled
            EDM.Cfg.LVLR_Aux_Enable = RAuxTank.TankEnabled
            EDM.Cfg.DisplayForeAftTanks = LTank.ForAftChecked

            'Then set configurations that do not automatically apply
            EDM.Cfg.units_idx = cboUnits.SelectedIndex
            EDM.Cfg.kf1 = KF1.Value
            EDM.Cfg.kf2 = KF2.Value


            ' The combo index maps to CfgData.FS_TYPE in the CBO_STYPE order. Index 4 (auto) or
            ' any other value ends the save.
            Select Case TypeNumPts1.SensorTypeIndex
                Case 0 ' resistive
                    EDM.Cfg.fuel_sensor_type = CfgData.FS_TYPE.RESISTIVE
                Case 1 ' capacitive
                    EDM.Cfg.fuel_sensor_type = CfgData.FS_TYPE.CAPACITIVE
                    FuelFactor = CDec(1)
                Case 2 ' Volts
                    EDM.Cfg.fuel_sensor_type = CfgData.FS_TYPE.VOLTS
                    FuelFactor = CDec(1000)
                Case 3 ' None
                    EDM.Cfg.fuel_sensor_type = CfgData.FS_TYPE.NONE
                Case Else
                    MessageBox.Show("EzConfig no longer supports 'Auto' fuel sensor selection. Please select Resistive, Capacitive, or Voltage sensor type", "Configuration Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
            End Select

            'Copy fuel table from screen to appropriate EDM variable
            UpdateEntries(LTank, EDM.Cfg.lvl_lft)
            UpdateEntries(RTank, EDM.Cfg.lvl_rht)
            UpdateEntries(LAuxTank, EDM.Cfg.lvl_lft_aux)
            UpdateEntries(RAuxTank, EDM.Cfg.lvl_rht_aux)

            EDM.MainTankSize = MainSize.Value
            EDM.AuxTankSize = AuxSize.Value


            ' The messages say forward or aft when the tank's fore/aft box is checked, and left or
            ' right otherwise.
            If LTank.TankEnabled Then
                If Not ValidReadings(EDM.Cfg.lvl_lft) Then
                    If LTank.ForAftChecked Then
                        MessageBox.Show("Invalid forward tank readings", "Forward Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Else
                        MessageBox.Show("Invalid left tank readings", "Left Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End If
                    Return False
                End If
                If Not ValidQuantities(EDM.Cfg.lvl_lft) Then
                    If LTank.ForAftChecked Then
                        MessageBox.Show("Invalid forward tank quantities", "Forward Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Else
                        MessageBox.Show("Invalid left tank quantities", "Left Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End If
                    Return False
                End If
            End If

            If RTank.TankEnabled Then
                If Not ValidReadings(EDM.Cfg.lvl_rht) Then
                    If RTank.ForAftChecked Then
                        MessageBox.Show("Invalid aft tank readings", "Aft Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Else
                        MessageBox.Show("Invalid right tank readings", "Right Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End If
                    Return False
                End If

                If Not ValidQuantities(EDM.Cfg.lvl_rht) Then
                    If RTank.ForAftChecked Then
                        MessageBox.Show("Invalid aft tank quantities", "Aft Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Else
                        MessageBox.Show("Invalid right tank quantities", "Right Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End If
                    Return False
                End If
            End If

            If LAuxTank.TankEnabled Then
                If Not ValidReadings(EDM.Cfg.lvl_lft_aux) Then
                    MessageBox.Show("Invalid left aux tank readings", "Left Aux Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Return False
                End If
                If Not ValidQuantities(EDM.Cfg.lvl_lft_aux) Then
                    MessageBox.Show("Invalid left aux tank quantities", "Left Aux Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Return False
                End If
            End If

            If RAuxTank.TankEnabled Then
                If Not ValidReadings(EDM.Cfg.lvl_rht_aux) Then
                    MessageBox.Show("Invalid right aux tank readings", "Right Aux Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Return False
                End If
                If Not ValidQuantities(EDM.Cfg.lvl_rht_aux) Then
                    MessageBox.Show("Invalid right aux tank quantities", "Right Aux Tank Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Return False
                End If
            End If

            EDM.Cfg.fuel_sensor_pts = TypeNumPts1.NumPts

            If cbBalAlarm.Checked Then
                EDM.Cfg.FuelBalAlarm = CInt(BalAlarm.Value)
            Else
                EDM.Cfg.FuelBalAlarm = 0
            End If

            ' Cfg alarm values are written first, so UpdateLimits then moves the gauge low points
            ' from the current boxes.
            SaveTankAlarms()
            UpdateLimits()

            'Save data for EDM700
            If My.Settings.DebugLevel And &H80 Then

                L_O8 = 0
                Select Case cboLLowSw.SelectedIndex
                    Case 1
                        L_O8 += LEFT_LOW
                    Case 2
                        L_O8 += LEFT_HIGH
                End Select

                Select Case cboRLowSw.SelectedIndex
                    Case 1
                        L_O8 += RIGHT_LOW
                    Case 2
                        L_O8 += RIGHT_HIGH
                End Select

                EDM.Cfg.FuelCfgBits = L_O8

                Status = "Fuel tank data saved"
                EDM.NeedFuelTable = False
            End If

        Catch ex As Exception
            Status = "Error saving fuel tank data page"
            Threading.Thread.Sleep(1000)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' A real change reloads the whole page so units labels and alarm scaling follow the new index.
    ''' The LoadingForm check stops the load's own SelectedIndex assignment from starting another
    ''' load.
    ''' </summary>
    Private Sub cboUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnits.SelectedIndexChanged

        If LoadingForm Then
            Exit Sub
        Else
            EDM.FuelUnitsIndex = cboUnits.SelectedIndex
            LoadFuelSettings()
        End If

    End Sub

    Public ReadOnly Property MainTankCnt() As Integer
        Get
            Dim TankCount As Integer

            TankCount = 0

            If LTank.TankEnabled Then
                TankCount += 1
            End If
            If RTank.TankEnabled Then
                TankCount += 1
            End If

            Return TankCount
        End Get
    End Property

    Public ReadOnly Property AuxTankCnt() As Integer
        Get
            Dim TankCount As Integer

            TankCount = 0

            If LAuxTank.TankEnabled Then
                TankCount += 1
            End If
            If RAuxTank.TankEnabled Then
                TankCount += 1
            End If

            Return TankCount
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the MainSize box. The setter spreads a total over the main controls: in a
    ''' twin layout only the left control gets it; with one main tank both controls get the full
    ''' value; otherwise each gets half, unless fore/aft is checked, in which case each gets the
    ''' full value. For example, 60 with two side tanks gives 30 each. EDM.MainTankSize is written
    ''' only in the first two cases.
    ''' </summary>
    Public Property MainTankSize() As Decimal
        Get
            Return MainSize.Value
        End Get
        Set(ByVal Value As Decimal)
            Dim OldTankSize As Decimal

            Try
                If EDM.Cfg.TwinLeft Or EDM.Cfg.TwinRight Then
                    EDM.MainTankSize = CInt(Value)
                    LTank.TankSize = Value

                ElseIf Me.MainTankCnt = 1 Then
                    EDM.MainTankSize = CInt(Value)
                    LTank.TankSize = Value
                    RTank.TankSize = Value

                Else
                    OldTankSize = Value / 2

                    If LTank.ForAftChecked Or RTank.ForAftChecked Then
                        LTank.TankSize = Value
                        RTank.TankSize = Value
                    Else
                        LTank.TankSize = OldTankSize
                        RTank.TankSize = OldTankSize
                    End If


                End If
            Catch ex As Exception
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Sums the sizes of the enabled tanks only, and returns 0 if any access throws.
    ''' </summary>
    Private Function TotalTankCapacity() As Decimal
        Try
            Dim TotalCapacity As Decimal = 0

            If LTank.TankEnabled Then
                TotalCapacity += LTank.TankSize
            End If
            If RTank.TankEnabled Then
                TotalCapacity += RTank.TankSize
            End If
            If LAuxTank.TankEnabled Then
                TotalCapacity += LAuxTank.TankSize
            End If
            If RAuxTank.TankEnabled Then
                TotalCapacity += RAuxTank.TankSize
            End If

            Return TotalCapacity

        Catch ex As Exception
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Copies the new main size to the EDM unless the page is loading.
    ''' </summary>
    Private Sub MainSize_ValueChanged() Handles MainSize.Changed
        Dim tmp_flag As Boolean
        Dim MainCapacity As Decimal

        tmp_flag = LoadingForm

        MainCapacity = TotalTankCapacity()

        Try
            If LoadingForm Then Exit Sub
            EDM.MainTankSize = MainSize.Value
        Catch ex As Exception
        End Try

        LoadingForm = tmp_flag

    End Sub

    ''' <summary>
    ''' LoadingForm is held True while the EDM aux size is written, then put back to its earlier
    ''' value.
    ''' </summary>
    Private Sub AuxSize_ValueChanged() Handles AuxSize.Changed
        Dim tmp_flag As Boolean
        Dim MainCapacity As Decimal

        tmp_flag = LoadingForm

        MainCapacity = TotalTankCapacity()

        Try
            If LoadingForm Then Exit Sub
            LoadingForm = True

            EDM.AuxTankSize = AuxSize.Value

        Catch ex As Exception
        End Try

        LoadingForm = tmp_flag
    End Sub

    ''' <summary>
    ''' The confirmation defaults to No. Sizes and tables are cleared with LoadingForm True, so the
    ''' TableChanged handlers do not copy each step into Cfg. The Cfg tables take the cleared values
    ''' when SaveFuelSettings copies the controls.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim tmp_flag As Boolean = LoadingForm

        If MessageBox.Show("Really delete all fuel tank calibration data?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Try
                LoadingForm = True

                LTank.TankSize = 0
                RTank.TankSize = 0
                LAuxTank.TankSize = 0
                RAuxTank.TankSize = 0

                LTank.ClearTable()
                RTank.ClearTable()
                LAuxTank.ClearTable()
                RAuxTank.ClearTable()

                LoadingForm = tmp_flag
                EDM.NeedFuelTable = True
                EDM.CfgDataChanged = True
            Catch ex As Exception
            End Try
        End If
        LoadingForm = tmp_flag
    End Sub

    ''' <summary>
    ''' K factor edits go to Cfg at once as rounded integers, unlike most settings, which wait for
    ''' SaveFuelSettings.
    ''' </summary>
    Private Sub KF1_ValueChanged() Handles KF1.Changed
        Try
            If LoadingForm Then Exit Sub
            EDM.Cfg.kf1 = CInt(KF1.Value)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub KF2_ValueChanged() Handles KF2.Changed
        Try
            If LoadingForm Then Exit Sub
            EDM.Cfg.kf2 = CInt(KF2.Value)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns a 4-character field into a reading. An empty field gives -1, and so does a negative
    ''' value. A zero reading becomes 1, so it still passes the "&gt; 0" test in SetFuelLevels. For
    ''' example, "0" gives 1 and "123" gives 123.
    ''' </summary>
    Private Function ParseReading(ByVal rdg_str As String) As Integer

        If Len(rdg_str) = 0 Then Return -1
        Dim l_rdg As Integer = CInt(Val(rdg_str))
        If l_rdg = 0 Then
            Return 1
        ElseIf l_rdg > 0 Then
            Return l_rdg
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Reads live sensor values from the EDM into the given level of a pair of tanks. The reply
    ''' holds fixed 4-character fields: 0 to 3 left, 4 to 7 right, and 8 to 11 and 12 to 15 for the
    ''' aux pair when more than two tanks exist. A reading is stored only if Cfg already has that
    ''' tank enabled. An empty quantity at that level gets a proportional default.
    ''' </summary>
    Private Sub SetFuelLevels(ByRef lft_tank As WizardPanel.TankControl, ByRef rht_tank As WizardPanel.TankControl, _
     ByVal level As Integer, ByVal IsAuxTank As Boolean)
        Dim CfgStr As String
        Dim tmp_flag As Boolean = LoadingForm
        Dim TankSize As Double
        Dim l_val, r_val As Double
        Dim lvl_cnt As Integer

        Me.Cursor = Cursors.WaitCursor

        Try
            l_val = -1
            r_val = -1

            LoadingForm = True

            Try
                ' The default size splits the main size across enabled tanks, for example 60 over
                ' 2 tanks gives 30. With no enabled tanks the division by zero throws, and half
                ' the main size is used instead.
                TankSize = MainTankSize / IIf(IsAuxTank, AuxTankCnt, MainTankCnt)
            Catch ex As Exception 'divide by zero, ie, off scale
                TankSize = MainTankSize / 2
            End Try

            Try
                CfgStr = EDM.ReadFuelLevels()
                ' The main selector's count also serves aux reads; the NumPts handler keeps the
                ' two selectors equal.
                lvl_cnt = TypeNumPts1.NumPts - 1
                l_val = ParseReading(CfgStr.Substring(0, 4).Trim)
                r_val = ParseReading(CfgStr.Substring(4, 4).Trim)
                ' With two or fewer tanks, an aux read uses the first two fields.
                If EDM.FuelTankCnt > 2 And IsAuxTank Then
                    l_val = ParseReading(CfgStr.Substring(8, 4).Trim)
                    r_val = ParseReading(CfgStr.Substring(12, 4).Trim)
                End If

            Catch exfrd As Exception

            End Try

            If lft_tank.TankEnabled Then
                If (Not IsAuxTank And EDM.Cfg.LVLL_Enable) Or (IsAuxTank And EDM.Cfg.LVLL_Aux_Enable) Then
                    'new code for balanced spacing in fuel tank
                    If l_val > 0 Then
                        lft_tank.Reading(level) = l_val
                        If lft_tank.Quantity(level) = 0 Then
                            If lft_tank.TankSize = 0 Then lft_tank.TankSize = TankSize
                            ' Spaces the default quantity evenly. For example, size 40 with 5
                            ' points at level 2 gives 40 * 2 / 4 = 20.
                            lft_tank.Quantity(level) = lft_tank.TankSize * CDec(level) / lvl_cnt
                        End If
                        EDM.CfgDataChanged = True
                    Else
                        MessageBox.Show("Failed to read left fuel levels.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End If
                Else
                    MessageBox.Show("Failed to read left fuel levels until changes saved to EDM", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End If
            End If

            If rht_tank.TankEnabled Then
                If (Not IsAuxTank And EDM.Cfg.LVLR_Enable) Or (IsAuxTank And EDM.Cfg.LVLR_Aux_Enable) Then
                    'new code for balanced spacing in fuel tank
                    If r_val > 0 Then
                        rht_tank.Reading(level) = r_val
                        If rht_tank.Quantity(level) = 0 Then
                            If rht_tank.TankSize = 0 Then rht_tank.TankSize = TankSize
                            rht_tank.Quantity(level) = rht_tank.TankSize * CDec(level) / lvl_cnt
                        End If
                        EDM.CfgDataChanged = True
                    Else
                        MessageBox.Show("Failed to read right fuel levels.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End If
                Else
                    MessageBox.Show("Failed to read right fuel levels until changes saved to EDM", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End If
            End If


        Catch ex As Exception
            MessageBox.Show("Failed to read fuel levels.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

        LoadingForm = tmp_flag
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Read buttons on the main selector fill the main pair of tanks.
    ''' </summary>
    Private Sub TypeNumPts1_ReadLvl1(ByVal ctl As WizardPanel.TypeNumPts, ByVal idx As Integer) Handles TypeNumPts1.ReadLevel

        SetFuelLevels(LTank, RTank, idx, False)

    End Sub

    ''' <summary>
    ''' Read buttons on the aux selector fill the aux pair of tanks.
    ''' </summary>
    Private Sub TypeNumPts2_ReadLvl1(ByVal ctl As WizardPanel.TypeNumPts, ByVal idx As Integer) Handles TypeNumPts2.ReadLevel

        SetFuelLevels(LAuxTank, RAuxTank, idx, True)

    End Sub

    ''' <summary>
    ''' The balance entry follows the box. Only user changes mark the configuration as changed.
    ''' </summary>
    Private Sub cbBalAlarm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBalAlarm.CheckedChanged

        lblBalAlarm.Enabled = cbBalAlarm.Checked
        BalAlarm.Enabled = cbBalAlarm.Checked
        If Not LoadingForm Then
            EDM.CfgDataChanged = True
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Maps the stored sensor type from Cfg to a combo index in the CBO_STYPE order; any unlisted
    ''' type shows as 4.
    ''' </summary>
    Private Sub SetSensorType(ByRef ctl As WizardPanel.TypeNumPts, ByVal type As CfgData.FS_TYPE)
        Dim fs_type As CfgData.FS_TYPE
        fs_type = EDM.Cfg.fuel_sensor_type

        If fs_type = CfgData.FS_TYPE.RESISTIVE Then
            ctl.SensorTypeIndex = 0
        ElseIf fs_type = CfgData.FS_TYPE.CAPACITIVE Then
            ctl.SensorTypeIndex = 1
        ElseIf fs_type = CfgData.FS_TYPE.NONE Then
            ctl.SensorTypeIndex = 3
        ElseIf fs_type = CfgData.FS_TYPE.VOLTS Then
            ctl.SensorTypeIndex = 2
        Else
            ctl.SensorTypeIndex = 4    ' Auto Select
        End If

    End Sub


    ''' <summary>
    ''' When the user changes one selector's sensor type, a Yes answer clears all four tables,
    ''' disables the read buttons and marks Cfg changed, and a No answer puts that selector back to
    ''' the stored type. Equal indexes mean this is the echo of the selectors being synced, so it
    ''' returns at once. The chosen type is then pushed to all tank controls, and the other selector
    ''' is matched by Tag (1 or 2) while LoadingForm is True, so that echo skips the prompt.
    ''' </summary>
    Private Sub cboSensorType_SelectedIndexChanged(ByVal ctl As WizardPanel.TypeNumPts) Handles TypeNumPts1.SensorTypeChanged, TypeNumPts2.SensorTypeChanged
        Dim old_type As CfgData.FS_TYPE
        Dim tmp_flag As Boolean = LoadingForm
        Try

            old_type = CfgData.FS_TYPE.VOLTS
            If Not LoadingForm Then
                If TypeNumPts2.SensorTypeIndex = TypeNumPts1.SensorTypeIndex Then Exit Sub
                LoadingForm = True
                If MessageBox.Show("This will cause the fuel table to be cleared, " & vbCrLf & "requiring recalibration of the fuel table", "Change fuel sensor type?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    SetSensorType(ctl, EDM.Cfg.fuel_sensor_type)
                    LoadingForm = tmp_flag
                    Exit Sub
                End If
                
                LTank.ClearTable()
                RTank.ClearTable()
                LAuxTank.ClearTable()
                RAuxTank.ClearTable()

                TypeNumPts1.ButtonsEnabled = False
                TypeNumPts2.ButtonsEnabled = False
                EDM.CfgDataChanged = True
            End If

            ' Despite its name, old_type ends up as the newly chosen type. If the index is not 0
            ' to 4 it stays VOLTS.
            Select Case ctl.SensorTypeIndex
                Case 4
                    old_type = CfgData.FS_TYPE.AUTO_SEL
                Case 1
                    old_type = CfgData.FS_TYPE.CAPACITIVE
                Case 3
                    old_type = CfgData.FS_TYPE.NONE
                Case 0
                    old_type = CfgData.FS_TYPE.RESISTIVE
                Case 2
                    old_type = CfgData.FS_TYPE.VOLTS
            End Select

            LTank.FuelSensorType = old_type
            RTank.FuelSensorType = old_type
            LAuxTank.FuelSensorType = old_type
            RAuxTank.FuelSensorType = old_type

            If ctl.Tag = 1 Then
                TypeNumPts2.SensorTypeIndex = TypeNumPts1.SensorTypeIndex
            End If
            If ctl.Tag = 2 Then
                TypeNumPts1.SensorTypeIndex = TypeNumPts2.SensorTypeIndex
            End If

        Catch ex As Exception
        End Try
        LoadingForm = tmp_flag

    End Sub

    ''' <summary>
    ''' Only user clicks toggle the alarm entry; during loading LoadFuelSettings sets Enabled
    ''' itself.
    ''' </summary>
    Private Sub cbTankAlarm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTankAlarm.CheckedChanged
        Try
            If Not LoadingForm Then LVLAlarm.Enabled = cbTankAlarm.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbAuxTankAlarm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAuxTankAlarm.CheckedChanged
        Try
            If Not LoadingForm Then AuxLVLAlarm.Enabled = cbAuxTankAlarm.Checked
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On a user change, once AdjustOK agrees, each enabled tank with a nonzero size is respread to
    ''' the new count, keeping its top reading and size. SpreadFuel edits the EDM.Cfg tables in
    ''' place. The tank controls then show the new count whether or not the respread ran, and the
    ''' other selector is matched by Tag.
    ''' </summary>
    Private Sub NumPts_ValueChanged(ByVal ctl As WizardPanel.TypeNumPts, ByVal NumPts As Integer) Handles TypeNumPts1.NumPtsChanged, TypeNumPts2.NumPtsChanged
        Dim tmp_flag As Boolean = LoadingForm
        Try

            If Not LoadingForm Then
                If AdjustOK() Then
                    Try
                        Dim oldcnt As Integer
                        Dim l_size, l_aux_size, r_size, r_aux_size As Decimal
                        oldcnt = FuelLvlCount(EDM.Cfg.lvl_lft)

                        l_size = LTank.TankSize
                        r_size = RTank.TankSize
                        l_aux_size = LAuxTank.TankSize
                        r_aux_size = RAuxTank.TankSize

                        ' Set before the respread so the control writes inside SpreadFuel do not
                        ' fire TableChanged copies back into Cfg.
                        LoadingForm = True

                        If LTank.TankSize > 0 And LTank.TankEnabled Then
                            SpreadFuel(LTank, EDM.Cfg.lvl_lft, l_size, NumPts)
                        End If

                        If RTank.TankSize > 0 And RTank.TankEnabled Then
                            SpreadFuel(RTank, EDM.Cfg.lvl_rht, r_size, NumPts)
                        End If

                        If LAuxTank.TankSize > 0 And LAuxTank.TankEnabled Then
                            SpreadFuel(LAuxTank, EDM.Cfg.lvl_lft_aux, l_aux_size, NumPts)
                        End If

                        If RAuxTank.TankSize > 0 And RAuxTank.TankEnabled Then
                            SpreadFuel(RAuxTank, EDM.Cfg.lvl_rht_aux, r_aux_size, NumPts)
                        End If

                    Catch ex As Exception
                        StatusOut(ex.ToString)
                    End Try
                    EDM.CfgDataChanged = True
                End If
                EnablePts(NumPts)
            End If

            If ctl.Tag = 1 Then
                TypeNumPts2.NumPts = NumPts
            End If

            If ctl.Tag = 2 Then
                TypeNumPts1.NumPts = NumPts
            End If

        Catch ex As Exception
        End Try

        LoadingForm = tmp_flag
    End Sub

    ''' <summary>
    ''' Alarm edits move the gauge low points at once and flag the display as changed.
    ''' </summary>
    Private Sub LVLAlarm_ValueChanged() Handles LVLAlarm.Changed
        Try
            If Not LoadingForm Then
                UpdateLimits()
                EDM.DisplayChanged = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AuxLVLAlarm_ValueChanged() Handles AuxLVLAlarm.Changed
        Try
            If Not LoadingForm Then
                UpdateLimits()
                EDM.DisplayChanged = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same limit index pairs as SaveTankAlarms, chosen by whether the EDM is a turbine
    ''' model.
    ''' </summary>
    Private Sub UpdateLimits()
        If EDM.Cfg.Turbine_EDM Then
            ValidateLimitData(6, EDM.Limits(6))
            ValidateLimitData(7, EDM.Limits(7))
        Else
            ValidateLimitData(12, EDM.Limits(12))
            ValidateLimitData(13, EDM.Limits(13))
        End If
    End Sub

    ''' <summary>
    ''' Puts the page's tank alarm into a level gauge's low alarm point (point 1), picking the value
    ''' as SaveTankAlarms does: the aux alarm for the second gauge when an aux tank is on. The point
    ''' stays inside the scale and above the bottom. Below 107880 an unchecked alarm leaves the
    ''' limits as they are, and ranges without a low alarm point are left alone.
    ''' </summary>
    Private Sub ValidateLimitData(ByVal idx As Integer, ByVal l As LimitData)
        Dim alarm As Decimal = LVLAlarm.Value

        If l Is Nothing OrElse l.RangeCnt < 3 Then Exit Sub
        If EDM.FullVersion < 107880 And Not cbTankAlarm.Checked Then Exit Sub
        If (idx = 7 Or idx = 13) And (LAuxTank.TankEnabled Or RAuxTank.TankEnabled) Then alarm = AuxLVLAlarm.Value
        ' For example, alarm 12.5 with units_factor 10 and a top point of 100 gives min(125, 100)
        ' = 100. Point 0 is then lowered to 100 if it was higher, so the points stay in order.
        alarm = Math.Min(alarm * units_factor, l(l.RangeCnt - 1))
        l(1) = alarm
        If l(0) > l(1) Then l(0) = l(1)
    End Sub

    ''' <summary>
    ''' Gauges 12 and 13 are labelled from the number of enabled tanks: 1, 3 or 4 tanks show MAIN
    ''' and AUX. Any other count shows LEFT and RIGHT, or writes FORWARD and AFT into
    ''' Globals.PISTON_LBL. Gauge 12 always uses data index 22. Gauge 13 uses 45 when aux tanks are
    ''' present and 23 otherwise. During loading the earlier DisplayChanged value is put back.
    ''' </summary>
    Private Sub UpdateLabels()
        Dim OldDisplayFlag As Boolean
        Dim TanksDisplayed As Integer

        TanksDisplayed = GetTankCount()
        OldDisplayFlag = EDM.DisplayChanged

        Select Case TanksDisplayed
            Case 1, 3, 4
                EDM.Gauges(12).Label = "MAIN"
                EDM.Gauges(13).Label = "AUX"

            Case Else
                If EDM.Cfg.DisplayForeAftTanks Then
                    Globals.PISTON_LBL(12) = "FORWARD"
                    Globals.PISTON_LBL(13) = "AFT"
                Else
                    EDM.Gauges(12).Label = "LEFT"
                    EDM.Gauges(13).Label = "RIGHT"
                End If
        End Select

        EDM.Gauges(12).DataIndex = 22
        Select Case TanksDisplayed
            Case 3, 4
                EDM.Gauges(13).DataIndex = 45
            Case Else
                If LAuxTank.TankEnabled Then
                    EDM.Gauges(13).DataIndex = 45
                Else
                    EDM.Gauges(13).DataIndex = 23
                End If

        End Select

        If LoadingForm Then
            EDM.DisplayChanged = OldDisplayFlag
        End If
    End Sub

    ''' <summary>
    ''' Reads the label the left control now shows: FORWARD turns fore/aft on and renames the
    ''' partner AFT, LEFT renames the partner RIGHT, and any other label only turns fore/aft off.
    ''' </summary>
    Private Sub cbForwardTank_CheckedChanged() Handles LTank.ForAftCheckChanged
        If Not LoadingForm Then

            If LTank.TankLabel = "FORWARD" Then
                EDM.Cfg.DisplayForeAftTanks = True
                RTank.TankLabel = "AFT"
            Else
                EDM.Cfg.DisplayForeAftTanks = False
                If LTank.TankLabel = "LEFT" Then
                    RTank.TankLabel = "RIGHT"
                End If
            End If

            UpdateLabels()

            EDM.DisplayChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors cbForwardTank_CheckedChanged from the right control's side.
    ''' </summary>
    Private Sub cbAftTank_CheckedChanged() Handles RTank.ForAftCheckChanged
        If Not LoadingForm Then

            If RTank.TankLabel = "AFT" Then
                EDM.Cfg.DisplayForeAftTanks = True
                LTank.TankLabel = "FORWARD"
            Else
                EDM.Cfg.DisplayForeAftTanks = False
                If RTank.TankLabel = "RIGHT" Then
                    LTank.TankLabel = "LEFT"
                End If
            End If

            UpdateLabels()
            EDM.DisplayChanged = True
        End If
    End Sub

    Private Sub cbAuxCenter_CheckedChanged() Handles LAuxTank.ForAftCheckChanged
        If Not LoadingForm Then
            UpdateLabels()
            ' The center flag is True only when the left aux control is labelled CENTER.
            EDM.Cfg.DisplayCenterTank = IIf(LAuxTank.TankLabel = "CENTER", True, False)
            EDM.DisplayChanged = True
        End If
    End Sub

    Private Function GetTankCount() As Integer
        Dim TankCount As Integer

        TankCount = 0
        If LTank.TankEnabled Then TankCount += 1
        If RTank.TankEnabled Then TankCount += 1
        If LAuxTank.TankEnabled Then TankCount += 1
        If RAuxTank.TankEnabled Then TankCount += 1

        Return TankCount
    End Function

    ''' <summary>
    ''' On the main tab, fore/aft stays hidden while any aux tank is enabled. The aux tab always
    ''' shows its options.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim forward_aft_enabled As Boolean

        Select Case TabControl1.SelectedIndex
            Case 0
                forward_aft_enabled = (LAuxTank.TankEnabled Or RAuxTank.TankEnabled)
                LTank.ForAftVisible = Not forward_aft_enabled
                RTank.ForAftVisible = Not forward_aft_enabled
            Case 1
                LAuxTank.ForAftVisible = True
                RAuxTank.ForAftVisible = True
        End Select
        UpdateLabels()
    End Sub

    ''' <summary>
    ''' Copies the enable, all five points and the size to the other side with LoadingForm True, so
    ''' the target's TableChanged does not fire into Cfg. The copy reaches Cfg on save or on the
    ''' next edit of the target.
    ''' </summary>
    Private Sub LTank_CopyRequest() Handles LTank.CopyRequest
        Dim i As Integer
        Dim tmp_flag As Boolean = LoadingForm

        LoadingForm = True
        RTank.TankEnabled = LTank.TankEnabled
        For i = 0 To 4
            RTank.Reading(i) = LTank.Reading(i)
            RTank.Quantity(i) = LTank.Quantity(i)
        Next

        RTank.TankSize = LTank.TankSize
        LoadingForm = tmp_flag
    End Sub

    Private Sub RTank_CopyRequest() Handles RTank.CopyRequest
        Dim i As Integer
        Dim tmp_flag As Boolean = LoadingForm

        LoadingForm = True
        LTank.TankEnabled = RTank.TankEnabled
        For i = 0 To 4
            LTank.Reading(i) = RTank.Reading(i)
            LTank.Quantity(i) = RTank.Quantity(i)
        Next

        LTank.TankSize = RTank.TankSize
        LoadingForm = tmp_flag
    End Sub

    Private Sub LAuxTank_CopyRequest() Handles LAuxTank.CopyRequest
        Dim idx As Integer
        Dim tmp_flag As Boolean = LoadingForm

        LoadingForm = True
        RAuxTank.TankEnabled = LAuxTank.TankEnabled
        For idx = 0 To 4
            RAuxTank.Reading(idx) = LAuxTank.Reading(idx)
            RAuxTank.Quantity(idx) = LAuxTank.Quantity(idx)
        Next

        RAuxTank.TankSize = LAuxTank.TankSize
        LoadingForm = tmp_flag

    End Sub

    Private Sub RAuxTank_CopyRequest() Handles RAuxTank.CopyRequest
        Dim idx As Integer
        Dim tmp_flag As Boolean = LoadingForm

        LoadingForm = True
        LAuxTank.TankEnabled = RAuxTank.TankEnabled
        For idx = 0 To 4
            LAuxTank.Reading(idx) = RAuxTank.Reading(idx)
            LAuxTank.Quantity(idx) = RAuxTank.Quantity(idx)
        Next

        LAuxTank.TankSize = RAuxTank.TankSize
        LoadingForm = tmp_flag

    End Sub


    ''' <summary>
    ''' Copies the left table into Cfg at once. When the left tank is enabled, is not fore/aft, and
    ''' the right tank is enabled, the right top quantity is made equal to the left one so the two
    ''' side tanks keep the same full level. Otherwise LoadingForm is set True, so UpdateLabels
    ''' keeps the earlier DisplayChanged value, and the flag is put back at the end.
    ''' </summary>
    Private Sub LTank_TableChanged() Handles LTank.TableChanged
        Dim i As Integer
        Dim tmp_flag As Boolean = LoadingForm
        If LoadingForm Then Exit Sub

        EDM.Cfg.LVLL_Enable = LTank.TankEnabled

        For i = 0 To 4
            EDM.Cfg.lvl_lft(i).rdg = LTank.Reading(i)
            EDM.Cfg.lvl_lft(i).val = LTank.Quantity(i)
        Next

        If LTank.TankEnabled And Not LTank.ForAftChecked Then
            If RTank.TankEnabled Then
                RTank.Quantity(LTank.NumPts - 1) = LTank.Quantity(LTank.NumPts - 1)
            End If
        Else
            LoadingForm = True
        End If
        EDM.CfgDataChanged = True

        UpdateLabels()
        LoadingForm = tmp_flag
    End Sub

    ''' <summary>
    ''' Mirrors LTank_TableChanged for the right tank. The shared top index comes from LTank.NumPts,
    ''' which EnablePts keeps equal for all tanks.
    ''' </summary>
    Private Sub RTank_TableChanged() Handles RTank.TableChanged
        Dim i As Integer
        Dim tmp_flag As Boolean = LoadingForm

        If LoadingForm Then Exit Sub

        EDM.Cfg.LVLR_Enable = RTank.TankEnabled

        For i = 0 To 4
            EDM.Cfg.lvl_rht(i).rdg = RTank.Reading(i)
            EDM.Cfg.lvl_rht(i).val = RTank.Quantity(i)
        Next

        If RTank.TankEnabled And Not RTank.ForAftChecked Then
            If LTank.TankEnabled Then
                LTank.Quantity(LTank.NumPts - 1) = RTank.Quantity(LTank.NumPts - 1)
            End If
        Else
            LoadingForm = True
        End If
        EDM.CfgDataChanged = True

        UpdateLabels()
        LoadingForm = tmp_flag
    End Sub

    ''' <summary>
    ''' Copies the left aux table into Cfg, and matches the right aux top quantity to it when both
    ''' aux tanks are enabled.
    ''' </summary>
    Private Sub LAuxTank_TableChanged() Handles LAuxTank.TableChanged
        Dim i As Integer

        If LoadingForm Then Exit Sub

        EDM.Cfg.LVLL_Aux_Enable = LAuxTank.TankEnabled

        For i = 0 To 4
            EDM.Cfg.lvl_lft_aux(i).rdg = LAuxTank.Reading(i)
            EDM.Cfg.lvl_lft_aux(i).val = LAuxTank.Quantity(i)
        Next

        If LAuxTank.TankEnabled AndAlso RAuxTank.TankEnabled Then
            RAuxTank.Quantity(LAuxTank.NumPts - 1) = LAuxTank.Quantity(LAuxTank.NumPts - 1)
        End If
        EDM.CfgDataChanged = True

        UpdateLabels()
    End Sub

    ''' <summary>
    ''' Copies the right aux table into Cfg, and matches the left aux top quantity to it when both
    ''' aux tanks are enabled.
    ''' </summary>
    Private Sub RAuxTank_TableChanged() Handles RAuxTank.TableChanged
        Dim i As Integer

        If LoadingForm Then Exit Sub

        EDM.Cfg.LVLR_Aux_Enable = RAuxTank.TankEnabled

        For i = 0 To 4
            EDM.Cfg.lvl_rht_aux(i).rdg = RAuxTank.Reading(i)
            EDM.Cfg.lvl_rht_aux(i).val = RAuxTank.Quantity(i)
        Next
        If RAuxTank.TankEnabled AndAlso LAuxTank.TankEnabled Then
            LAuxTank.Quantity(LAuxTank.NumPts - 1) = RAuxTank.Quantity(LAuxTank.NumPts - 1)
        End If
        EDM.CfgDataChanged = True

        UpdateLabels()
    End Sub

    ''' <summary>
    ''' The aux alarm box depends on the left aux tank alone and shows the LVLR_Alarm_Enable flag;
    ''' it is unchecked and disabled when that tank is off.
    ''' </summary>
    Private Sub CheckAuxAlarm()
        Try
            If LAuxTank.TankEnabled Then
                cbAuxTankAlarm.Checked = EDM.Cfg.LVLR_Alarm_Enable
                AuxLVLAlarm.Enabled = EDM.Cfg.LVLR_Alarm_Enable
                cbAuxTankAlarm.Enabled = True
            Else
                cbAuxTankAlarm.Checked = False
                AuxLVLAlarm.Enabled = False
                cbAuxTankAlarm.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The main alarm box depends on the left main tank and shows LVLL_Alarm_Enable.
    ''' </summary>
    Private Sub CheckTankAlarm()
        Try
            If LTank.TankEnabled Then
                cbTankAlarm.Checked = EDM.Cfg.LVLL_Alarm_Enable
                LVLAlarm.Enabled = EDM.Cfg.LVLL_Alarm_Enable
                cbTankAlarm.Enabled = True
            Else
                cbTankAlarm.Checked = False
                LVLAlarm.Enabled = False
                cbTankAlarm.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The right aux tank cannot stay on without the left aux tank: turning the left one off turns
    ''' the right one off, and the right control is editable only while the left one is on.
    ''' LoadingForm blocks this handler from re-entering when it changes those controls.
    ''' </summary>
    Private Sub RAuxTank_TankEnabledChanged() Handles LAuxTank.TankEnabledChanged, RAuxTank.TankEnabledChanged

        Dim tmp_flag As Boolean = LoadingForm
        If LoadingForm Then Exit Sub
        LoadingForm = True

        If Not LAuxTank.TankEnabled Then
            RAuxTank.TankEnabled = False
        End If

        CheckAuxAlarm()
        RAuxTank.Enabled = LAuxTank.TankEnabled
        UpdateTankNames()

        LoadingForm = tmp_flag
    End Sub

    ''' <summary>
    ''' Turning off the left main tank turns off the other three, so tanks are always enabled from
    ''' the left main tank outward. This handler has no LoadingForm guard, so it also runs during
    ''' loading.
    ''' </summary>
    Private Sub MainTankEnabledChanged() Handles LTank.TankEnabledChanged, RTank.TankEnabledChanged

        If Not LTank.TankEnabled Then
            RTank.TankEnabled = False
            LAuxTank.TankEnabled = False
            RAuxTank.TankEnabled = False
        End If

        CheckTankAlarm()

        If Not PrimaryCfgLocked() Then RTank.Enabled = LTank.TankEnabled

        UpdateTankNames()
    End Sub

    ''' <summary>
    ''' Returns before any change for a primary configuration. Otherwise it sets the total tank
    ''' count on all four controls. One main tank is labelled MAIN, and two are labelled FORWARD/AFT
    ''' or LEFT/RIGHT by the fore/aft flag. With no main tanks their labels are left as they are,
    ''' and both aux controls are always labelled AUX.
    ''' </summary>
    Private Sub UpdateTankNames()
        Dim main_tanks, aux_tanks As Integer
        Dim total_tanks As Integer

        total_tanks = GetTankCount()
        main_tanks = 0
        aux_tanks = 0

        If EDM.Cfg.IsPrimary Then Exit Sub

        UpdateLabels()

        If LTank.TankEnabled Then main_tanks += 1
        If RTank.TankEnabled Then main_tanks += 1

        If LAuxTank.TankEnabled Then aux_tanks += 1
        If RAuxTank.TankEnabled Then aux_tanks += 1


        RTank.TankCount = total_tanks
        LTank.TankCount = total_tanks
        RAuxTank.TankCount = total_tanks
        LAuxTank.TankCount = total_tanks

        Select Case main_tanks
            Case 1
                LTank.TankLabel = "MAIN"
            Case 2
                If EDM.Cfg.DisplayForeAftTanks Then
                    LTank.TankLabel = "FORWARD"
                    RTank.TankLabel = "AFT"
                Else
                    LTank.TankLabel = "LEFT"
                    RTank.TankLabel = "RIGHT"
                End If
        End Select

        LAuxTank.TankLabel = "AUX"
        RAuxTank.TankLabel = "AUX"
    End Sub


End Class
