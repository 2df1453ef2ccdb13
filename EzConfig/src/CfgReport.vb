' Prints a one- or two-page report of an engine monitor's configuration: aircraft identity, engine
' probes, gauge list, alarm limits, calibration, fuel settings and fuel-level sensor tables.
' OnPrintPage lays each page out as two columns inside a bordered frame. Section texts come from
' the Format… functions, and the gauge list and tank tables come from OutputGaugeData and
' OutputTankData; all of them are written through disp_str, which moves ColLeft and ColRight one
' column to the right when text reaches the bottom. Tank tables that do not fit are kept in
' Page2_Text, and the next OnPrintPage call prints that text alone and clears it.
Imports EzConfig.Globals

#Region " Config Report Class "
''' <summary>
''' Class used to print configuration settings, gauge limits, gauge config, etc.
''' </summary>
Public Class CfgReport
    Inherits TypesetDocument

    ''' <summary>
    ''' Page size in points. The frame is drawn at 565 x 742, and 742 is also disp_str's default
    ''' bottom limit when no column depth is given.
    ''' </summary>
    Private Const DocWidth As Single = 565
    Private Const DocHeight As Single = 742
    Private Const TitleHeight As Single = 23

    ''' <summary>
    ''' Exactly half of DocWidth (565 / 2), so the divider line sits in the middle of the frame and
    ''' OutputGaugeData steps one full column to the right.
    ''' </summary>
    Private Const ColWidth As Single = 282.5
    Private Const ColTop As Single = 21
    Private Const ColDepth As Single = 721
    ''' <summary>
    ''' Current column edges. disp_str and OutputGaugeData change them by reference as text spills
    ''' into the next column, so OnPrintPage resets them at the start of every page.
    ''' </summary>
    Private ColLeft As Single = 0
    Private ColRight As Single = ColWidth

    Private Const TitleFont As String = "Arial"
    Private Const MonoFont As String = "Courier New"
    ''' <summary>
    ''' Tank tables held back for the second page. OutputTankData appends to it, and OnPrintPage
    ''' prints it and then empties it, so the second page is printed only once.
    ''' </summary>
    Private Page2_Text As String = ""

    ''' <summary>
    ''' Runs once before the first page. It sets the printer from the saved settings, portrait
    ''' orientation, point units and a default 9 pt Arial font, and names the print job after the
    ''' unit's serial number.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)

        MyBase.OnBeginPrint(e)

        'Set document printer options
        Me.PrinterName = My.Settings.PrinterName
        Me.LandscapeOrientation = False
        Me.Units = TYPESET_UNITS.POINTS
        Me.FontName = TitleFont
        Me.FontSize = 9
        Me.DocumentName = "Configuration report for SN: " & EDM.SerialNumber
    End Sub

    ''' <summary>
    ''' Draws the frame, title and timestamp on every page. When Page2_Text holds deferred text, the
    ''' page shows only that text. Otherwise it writes the sections in a fixed order, and the tank
    ''' tables at the end decide e.HasMorePages.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim s As String
        Dim d_depth As Single
        Dim tstr As String

        MyBase.OnPrintPage(e)

        Try

            s = ""
            'Add a border
            Me.LeftMargin = 10
            Me.RightMargin = 10
            Me.TopMargin = 10
            Me.BottomMargin = 10
            Dim doc_right As Single = 564
            d_depth = 3 + TopMargin
            'Start first column
            ColLeft = LeftMargin + 2
            ' Back to the left column: ColLeft = 10 + 2 = 12 and ColRight = 282.5, whatever a
            ' previous page left in them.
            ColRight = ColWidth

            ' Outer border at the page origin, then a horizontal rule under the title and a
            ' vertical divider between the two columns.
            Me.MoveA(0, 0) : Me.Box(DocHeight, DocWidth, 0.5, False)
            'Draw title line
            Me.MoveA(16, -99999) : Me.LineDraw(0.5, DocWidth, 0, 0)
            'Draw column 1/2 divider
            Me.MoveA(-99999, ColWidth) : Me.LineDraw(726, 0.5, 0, 0)

            Me.MoveA(15, 0)
            Me.FontSize = 14 : Me.FontBold = True
            Me.SetText("EDM Configuration Report", JUST_MODE.CENTER, ColLeft, doc_right, Nothing, -1, False)
            Me.FontSize = 10 : Me.FontBold = False
            Me.MoveA(17, 0) : Me.SetText(Now.ToShortDateString & " " & Now.ToShortTimeString, JUST_MODE.RIGHT, ColLeft, doc_right, Nothing, -1, False)

            ' Second-page pass: only the deferred tank tables are printed below the header, and
            ' clearing the text with HasMorePages = False ends the job.
            If Page2_Text <> "" Then
                s = Page2_Text
                disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
                e.HasMorePages = False
                Page2_Text = ""
                Exit Try
            End If
            'Aircraft Configuration / Fuel Usage
            Me.MoveA(ColTop, ColLeft)
            Me.FontSize = 8 : Me.FontBold = True
            s &= vbCrLf & "Aircraft" & vbCrLf & vbCrLf
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            Me.FontName = MonoFont
            ' Labels are padded to 16 characters in the monospaced font so the values line up.
            ' Underscores are stripped from both ends of the tail number.
            s = "Tail Number:    " & EDM.TailNumber.Trim(New Char() {"_"c}) & vbCrLf
            s &= "Aircraft Type:  "
            If EDM.Cfg.AC_Type Is Nothing Then
                s &= "EXPERIMENTAL"
            Else
                If EDM.Cfg.AC_Type.Length > 0 Then
                    s &= EDM.Cfg.AC_Type
                Else
                    s &= "EXPERIMENTAL"
                End If
            End If
            s &= vbCrLf
            ' Keeps the serial number in column 16. A 7-character model name gets 7 + 9 = 16
            ' characters before the number, and a 6-character name gets 6 + 10 = 16.
            If EDM.ModelName.Length = 7 Then
                s &= EDM.ModelName & " SN:     " & EDM.SerialNumber & vbCrLf
            Else
                s &= EDM.ModelName & " SN:      " & EDM.SerialNumber & vbCrLf
            End If
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            s = "Part Number:    " & EDM.PartNumber
            If s.Length > 0 Then
                ' A non-zero configuration part number is appended as a three-digit suffix, e.g. 7
                ' becomes "-007".
                If EDM.Cfg.PartNumber > 0 Then
                    s &= "-" & EDM.Cfg.PartNumber.ToString.PadLeft(3, "0"c)
                End If
                disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            End If
            Me.FontBold = False
            s = ""
            ' Hobbs times are listed only when AutoLoad is False, and only the counters above
            ' zero. Each uses the "f" format, e.g. 1234.5 prints as "1234.50 Hours".
            If AutoLoad = False Then
                If EDM.Engine_HOBS > 0 Then s &= "Engine Hobbs:   " & EDM.Engine_HOBS.ToString("f") & " Hours" & vbCrLf
                If EDM.Airframe_HOBS > 0 Then s &= "Airframe Hobbs: " & EDM.Airframe_HOBS.ToString("f") & " Hours" & vbCrLf
                If EDM.EDM_HOBS > 0 Then s &= "EDM Hobbs:      " & EDM.EDM_HOBS.ToString("f") & " Hours" & vbCrLf
            End If
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            '
            ' Start with Engine config
            '
            Me.FontBold = True : Me.FontName = TitleFont
            s = vbCrLf & "Engine Probes & Options" & vbCrLf & vbCrLf
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            Me.FontName = MonoFont : Me.FontBold = False
            ' FormatCfgData writes part of the engine section itself through disp_str and returns
            ' the remaining lines for this call to print.
            s = FormatCfgData()
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            'End of first column
            '
            '   Now Gauge configuration and Alarm Limits
            '
            Me.FontBold = True : Me.FontName = TitleFont
            s = vbCrLf & "Gauge Configuration" & vbCrLf & vbCrLf
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            Me.FontName = MonoFont : Me.FontBold = False
            ' ColLeft is passed by reference, so a column break inside the gauge list carries over
            ' to every later section.
            OutputGaugeData(ColLeft, ColDepth)
            Me.FontBold = True : Me.FontName = TitleFont
            s = vbCrLf & "Alarm Configuration" & vbCrLf
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            Me.FontName = MonoFont : Me.FontBold = False
            s = FormatAlarmData()
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            '
            '   Calibration
            '
            Me.FontBold = True : Me.FontName = TitleFont
            s = vbCrLf & "Calibration Settings" & vbCrLf & vbCrLf
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            Me.FontName = MonoFont : Me.FontBold = False
            s = ""
            ' Each calibration block has its own handler, so a failing field leaves out only the
            ' rest of its block and the lines built so far are still printed.
            Try
                s &= "OAT Adjustment:   " & EDM.Cfg.oat_adj & vbCrLf
                s += "Original TIT:     " & IIf(EDM.Cfg.Original_TIT, "Yes", "No") & vbCrLf
                s &= "TIT Adjustment:   "
                If EDM.Cfg.Original_TIT Then
                    s &= EDM.Cfg.orig_tit
                Else
                    s &= "none"
                End If
            Catch ex As Exception

            End Try
            Try
                s &= vbCrLf
                s &= "Amps Shunt:       " & EDM.Cfg.amps_shunt & vbCrLf
                s &= "RPM FACTOR:       " & EDM.Cfg.Cylinders_For_RPM & vbCrLf
                s &= "Rated HP:         " & EDM.Cfg.hpwr_val & vbCrLf
                s &= "HP Constant:      " & EDM.Cfg.hp_c & vbCrLf
                ' The stored constant is in hundredths, e.g. 125 prints as "1.25".
                s &= "Engine Constant:  " & (EDM.Cfg.eng_constant / 100.0).ToString("f") & vbCrLf 'eng_constant
            Catch ex As Exception

            End Try
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            '
            ' Fuel Settings
            '
            Me.FontBold = True : Me.FontName = TitleFont
            s = vbCrLf & "Fuel Settings" & vbCrLf & vbCrLf
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            Me.FontName = MonoFont : Me.FontBold = False
            s = FormatFuelData()
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)

            ' Each enabled tank overwrites HasMorePages. Once one table has been deferred,
            ' OutputTankData returns True for every later tank, so the last value still asks for a
            ' second page.
            If EDM.Cfg.LVLL_Enable Then e.HasMorePages = OutputTankData("Left Main Tank:", EDM.Cfg.lvl_lft)
            If EDM.Cfg.LVLR_Enable Then e.HasMorePages = OutputTankData("Right Main Tank:", EDM.Cfg.lvl_rht)
            If EDM.Cfg.LVLL_Aux_Enable Then e.HasMorePages = OutputTankData("Left Aux Tank:", EDM.Cfg.lvl_lft_aux)
            If EDM.Cfg.LVLR_Aux_Enable Then e.HasMorePages = OutputTankData("Right Aux Tank:", EDM.Cfg.lvl_rht_aux)

        Catch ex As Exception
            ' Any layout failure is shown to the user as the full exception text, and the page
            ' ends with whatever was already drawn.
            MessageBox.Show(ex.ToString, "Typeset Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Unit suffix for engine temperature limits, chosen by EDM.EGT_in_F.
    ''' </summary>
    Private Function EngDegreeUnits() As String

        If EDM.EGT_in_F Then
            Return " °F"
        Else
            Return " °C"
        End If

    End Function

    ''' <summary>
    ''' Builds the engine description: "Turbine", or the cylinder count with the diesel and
    ''' carbureted or fuel-injected wording. It then lists the enabled probes and prints that part
    ''' directly. It returns the remaining lines (fuel-pressure transducer, units, EGT resolution,
    ''' scan and log rates, GPS format and fuel-total mode) as one string.
    ''' </summary>
    Private Function FormatCfgData() As String
        Dim i As Integer
        Dim s As String

        If EDM.Cfg.Turbine_EDM Then
            s = "Turbine"
        Else
            s = EDM.Cylinders & " cylinder"
            If EDM.Cfg.Diesel_Enable Then s &= " diesel"
            If EDM.Cfg.Carbureted Then
                s &= " carbureted"
            Else
                s &= " fuel injected"
            End If
        End If
        s &= " engine" & vbCrLf

        If EDM.Cfg.Turbine_EDM Then
            s &= "Probes & sensors: "
            If EDM.Cfg.ITT_Enable Then s &= "ITT, "
            If EDM.Cfg.Torque_Enable Then
                s &= "Torque"
                If EDM.Cfg.TorqueInPSI Then s &= " in PSI"
                s &= ", "
            End If
            If EDM.Cfg.Ng_Enable Then s &= "Ng, "
            If EDM.Cfg.Np_Enable Then s &= "Np, "
            If EDM.Cfg.OilT_Enable Then s &= "OIL Temp, "
            If EDM.Cfg.OilP_Enable Then s &= "OIL Press, "
            If EDM.Cfg.FuelF_Enable Then s &= "Fuel Flow, "
            If EDM.Cfg.Amp1_Enable Then s &= "AMPS1, "
            If EDM.Cfg.Amp2_Enable Then s &= "AMPS2, "
            If EDM.Cfg.Bat1_Enable Then s &= "VOLTS1, "
            If EDM.Cfg.Bat2_Enable Then s &= "VOLTS2, "
        Else
            If EDM.Cfg.Carbureted Then
                ' carbfilt 1–3 picks the filter wording. Any other value leaves the line as just "
                ' response carburetor data filter".
                Select Case EDM.Cfg.carbfilt
                    Case 1 : s &= "with low"
                    Case 2 : s &= "with medium"
                    Case 3 : s &= "with high"
                End Select
                s &= " response carburetor data filter" & vbCrLf
            End If
            s &= "EGT Probes: "
            ' Cylinder probes are checked at indexes 1 to EDM.Cylinders. Index 0 is not part of
            ' this list; the alarm section tests it separately.
            For i = 1 To EDM.Cylinders
                If EDM.Cfg.EGT_Enabled(CByte(i)) Then s &= CStr(i) & " "
            Next
            s &= "  CHT Probes: "
            For i = 1 To EDM.Cylinders
                If EDM.Cfg.CHT_Enabled(i) Then s &= CStr(i) & " "
            Next
            s &= vbCrLf
            ' Piston engines print the description and probe-number lines here and reuse s for the
            ' sensor list.
            disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)
            s = "Other probes & sensors: "
            ' A CDT input is labelled "CDT" when IAT is also enabled, and "CRB" otherwise.
            If EDM.Cfg.IAT_Enable Then
                If EDM.Cfg.CDT_Enable Then s &= "CDT, "
                s &= "IAT, "
            Else
                If EDM.Cfg.CDT_Enable Then s &= "CRB, "
            End If
            If EDM.Cfg.TIT1_Enable Then s &= "TIT1, "
            If EDM.Cfg.TIT2_Enable Then s &= "TIT2, "
            If EDM.Cfg.RPM_Enable Then s &= "RPM, "
            If EDM.Cfg.MAP_Enable Then s &= "MAP, "
            If EDM.Cfg.OilT_Enable Then s &= "OIL Temp, "
            If EDM.Cfg.OilP_Enable Then s &= "OIL Press, "
            If EDM.Cfg.FuelF_Enable Then s &= "Fuel Flow, "
            If EDM.Cfg.Differential_Fuel_Enable Then s &= "Differential Fuel Flow, "
            If EDM.Cfg.Amp1_Enable Then s &= "AMPS1, "
            If EDM.Cfg.Amp2_Enable Then s &= "AMPS2, "
            If EDM.Cfg.Bat1_Enable Then s &= "VOLTS1, "
            If EDM.Cfg.Bat2_Enable Then s &= "VOLTS2, "
        End If
        ' Each sensor name is appended with ", ", so trimming spaces and then commas removes the
        ' trailing separator: "ITT, Ng, " becomes "ITT, Ng". With no sensors only the label is
        ' left.
        s = s.Trim().Trim(New Char() {","c})
        disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282)

        s = ""
        If EDM.Cfg.FuelP_Enable Then
            s &= "FP" & EDM.Cfg.FPTransducer & " fuel pressure transducer ("
            ' Transducer codes 1–5 have a description. Any other code prints empty parentheses
            ' after its number.
            Select Case EDM.Cfg.FPTransducer
                Case 1 : s &= "2-wire 0-40 PSI"
                Case 2 : s &= "4-wire 0-40 PSI"
                Case 3 : s &= "2-wire 0-150 PSI"
                Case 4 : s &= "4-wire 0-100 PSI"
                Case 5 : s &= "4-wire 0-200 PSI"
            End Select
            s &= ")"
        End If
        ' This line break is added even when fuel pressure is disabled, which leaves a blank line
        ' before the units.
        s &= vbCrLf
        If EDM.Cfg.OAT_Enable Then
            If EDM.Cfg.OAT_Is_F Then
                s &= "OAT in °F"
            Else
                s &= "OAT in °C"
            End If
            s &= vbCrLf
        End If
        If EDM.Cfg.EGT_Is_F Then
            s &= "Engine temps in °F"
        Else
            s &= "Engine temps in °C"
        End If
        s &= vbCrLf
        If EDM.Cfg.EGT_In_Ones Then
            s &= "EGT resolution 1's"
        Else
            s &= "EGT resolution 10's"
        End If
        s &= vbCrLf
        s &= "Autoscan rate: " & EDM.Cfg.scanrate & vbCrLf
        s &= "Datalog rate: " & EDM.Cfg.rectime & vbCrLf
        s &= "GPS fuel data: "
        ' GPS codes 0 and 5 both print "none". Codes not listed leave the label with no value.
        Select Case EDM.Cfg.gpscode
            Case 0, 5
                s &= "none"
            Case 1
                s &= "1. Garmin (Miniflow format)"
            Case 2
                s &= "2. Allied Signal(B) - Waypoint"
            Case 3
                s &= "3. Arnav/El fuel data"
            Case 4
                s &= "4. Allied Signal(C)"
            Case 6
                s &= "6. Garmin (430 / 530 - Waypoint)"
        End Select
        s &= vbCrLf
        s += "Fuel used totals: " & IIf(EDM.Cfg.Trip_Fuel_Mode, "Trip", "Flight") & vbCrLf

        Return s

    End Function

    ''' <summary>
    ''' Builds the alarm-limit lines for the enabled sensors only. Stored limits are scaled back to
    ''' display units: some are kept in tenths, and fuel values are divided by d_div. Turbine and
    ''' piston engines get different sets of limits, and the level-sensor alarms depend on the tank
    ''' count.
    ''' </summary>
    Private Function FormatAlarmData() As String
        Dim d_div As Integer = 10
        Dim s As String = ""
        ' A non-overridden en-US format with one decimal place, so "F" output always uses a
        ' period, e.g. bat_hi 155 gives "15.5". Values joined without nfi use the current culture.
        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
        nfi.NumberDecimalDigits = 1
        Dim ignore As Short
        Dim temp_lim As Decimal

        ' Fuel quantities are stored in tenths for units_idx 0 and in whole units otherwise, e.g.
        ' low_rem 25 prints as 2.5 with index 0 and as 25 otherwise.
        If EDM.Cfg.units_idx > 0 Then d_div = 1
        If EDM.Cfg.Amp1_Enable Or EDM.Cfg.Amp2_Enable Then
            s &= "High AMPS alarm:  " & EDM.Cfg.amp_lim & " A" & vbCrLf
        End If
        If EDM.Cfg.Bat1_Enable Or EDM.Cfg.Bat2_Enable Then
            s &= "High BATT alarm:  " & (EDM.Cfg.bat_hi / 10).ToString("F", nfi) & " V" & vbCrLf
            s &= "Low BATT alarm:   " & (EDM.Cfg.bat_lo / 10).ToString("F", nfi) & " V" & vbCrLf
        End If
        If EDM.Cfg.FuelP_Enable Then
            ' Transducer codes above 2 on firmware newer than 107827 store whole PSI. All other
            ' cases store tenths, so fp_hi 55 prints as "5.5 PSI".
            If EDM.Cfg.FPTransducer > 2 And EDM.FullVersion > 107827 Then
                If EDM.Gauges(8).HighAlarmReqd Then s &= "High FP alarm:    " & EDM.Cfg.fp_hi & " PSI" & vbCrLf
                If EDM.Gauges(8).LowAlarmReqd Then s &= "Low FP alarm:     " & EDM.Cfg.fp_lo & " PSI" & vbCrLf
            Else
                If EDM.Gauges(8).HighAlarmReqd Then s &= "High FP alarm:    " & (EDM.Cfg.fp_hi / 10).ToString("F", nfi) & " PSI" & vbCrLf
                If EDM.Gauges(8).LowAlarmReqd Then s &= "Low FP alarm:     " & (EDM.Cfg.fp_lo / 10).ToString("F", nfi) & " PSI" & vbCrLf
            End If
        End If
        If EDM.Cfg.OilP_Enable Then
            s &= "High Oil-P alarm: " & EDM.Cfg.oilp_hi & " PSI" & vbCrLf
            s &= "Low Oil-P alarm:  " & EDM.Cfg.oilp_lo & " PSI" & vbCrLf
        End If
        If EDM.Cfg.OilT_Enable Then
            s &= "High Oil-T alarm: " & EDM.Cfg.oilt_hi & EngDegreeUnits() & vbCrLf
            s &= "Low Oil-T alarm:  " & EDM.Cfg.oilt_lo & EngDegreeUnits() & vbCrLf
        End If
        ' "/" is floating-point division here, so odd tenths keep their fraction instead of being
        ' truncated.
        s &= "Low fuel alarm:   " & EDM.Cfg.low_rem / d_div & " " & EDM.FuelUnits & vbCrLf
        s &= "Endurance alarm:  " & EDM.Cfg.low_end & " minutes" & vbCrLf
        If EDM.Cfg.FuelF_Enable Then s &= "Low FF alarm:     " & EDM.Cfg.ff_lo / d_div & " " & EDM.FuelUnits & " / hour" & vbCrLf
        If TurbineMode() Then
            ignore = EDM.GetLowLimit(2)
            If EDM.Cfg.ITT_Enable Then s &= "High ITT alarm:   " & EDM.Cfg.ITT_lim & EngDegreeUnits() & vbCrLf
            If EDM.Cfg.Torque_Enable Then s &= "High Torque alarm:" & (EDM.Cfg.Torque_lim / 10).ToString("F", nfi) & vbCrLf
            If EDM.Cfg.Ng_Enable Then
                s &= "High Ng alarm:    " & (EDM.Cfg.Ng_hi_lim / 10).ToString("F", nfi) & vbCrLf
                s &= "Low Ng alarm:     " & (EDM.Cfg.Ng_lo_lim / 10).ToString("F", nfi) & vbCrLf
            End If
            If EDM.Cfg.Np_Enable Then s &= "High Np alarm:    " & EDM.Cfg.Np_lim & " RPM" & vbCrLf
        Else
            If EDM.Cfg.RPM_Enable Then s &= "High RPM alarm:   " & EDM.Cfg.rpm_lim & " RPM" & vbCrLf
            If EDM.Cfg.MAP_Enable Then s &= "High MAP alarm    " & (EDM.Cfg.map_lim / 10).ToString("F", nfi) & " In. Hg. abs." & vbCrLf
            If EDM.Cfg.CHT_Enabled(0) Then s &= "High CHT alarm:   " & EDM.Cfg.hi_cht & EngDegreeUnits() & vbCrLf
            ' The same hi_tit limit is shown as the TIT alarm when either TIT probe is enabled,
            ' and as the EGT alarm otherwise.
            If EDM.Cfg.TIT1_Enable Or EDM.Cfg.TIT2_Enable Then
                s &= "High TIT alarm:   " & EDM.Cfg.hi_tit & EngDegreeUnits() & vbCrLf
            Else
                If EDM.Cfg.EGT_Enabled(0) Then
                    s &= "High EGT alarm:   " & EDM.Cfg.hi_tit & EngDegreeUnits() & vbCrLf
                End If
            End If
            ' The CDT limit is listed only for firmware versions above 106.
            If EDM.Version > 106 Then
                If EDM.Cfg.CDT_Enable Then s &= "High CDT alarm:   " & EDM.Cfg.cdt_limit & EngDegreeUnits() & vbCrLf
            End If
            s &= "EGT diff alarm:   " & EDM.Cfg.egt_dif & EngDegreeUnits() & vbCrLf
            s &= "Shock cool alarm: " & EDM.Cfg.hi_cld & EngDegreeUnits() & " / min." & vbCrLf
        End If
        ' With more than two tanks, the left and right alarm fields are labelled main and aux.
        ' Only values 1 to 254 are printed, e.g. 45 with d_div 10 prints as 4.5.
        If EDM.FuelTankCnt > 2 Then
            If EDM.Cfg.LowLVLLAlarm > 0 And EDM.Cfg.LowLVLLAlarm < 255 Then
                temp_lim = CDec(CDbl(EDM.Cfg.LowLVLLAlarm) / (CDbl(d_div)))
                s &= "Low main tank alarm: " & temp_lim & EDM.FuelUnits & " " & vbCrLf
            End If
            If EDM.Cfg.LowLVLRAlarm > 0 And EDM.Cfg.LowLVLRAlarm < 255 Then
                temp_lim = CDec(CDbl(EDM.Cfg.LowLVLRAlarm) / (CDbl(d_div)))
                s &= "Low aux tank alarm: " & temp_lim & EDM.FuelUnits & " " & vbCrLf
            End If
        Else
            If EDM.Cfg.LowLVLLAlarm > 0 And EDM.Cfg.LowLVLLAlarm < 255 Then
                temp_lim = CDec(CDbl(EDM.Cfg.LowLVLLAlarm / CDbl(d_div)))
                s &= "Low fuel level alarm: " & temp_lim & EDM.FuelUnits & " " & vbCrLf
            End If
        End If

        Return s

    End Function

    ''' <summary>
    ''' Prints one description line per gauge for slots 0 to 13. Slots that throw are skipped
    ''' silently, so one bad slot does not stop the list. colleft is by reference and updates the
    ''' caller's column.
    ''' </summary>
    Private Sub OutputGaugeData(ByRef colleft As Single, ByVal BottomY As Single)
        Dim i As Short
        Dim s As String
        Dim SkipRight, SkipLeft, Skip As Boolean
        Dim Gage As Gauge
        Dim Advance As Boolean

        SkipLeft = IIf(Not EDM.Cfg.LVLL_Enable, True, False)
        SkipRight = IIf(Not EDM.Cfg.LVLR_Enable, True, False)
        Skip = (SkipLeft And SkipRight)
        For i = 0 To 13
            Try
                Gage = EDM.GetGauge(CByte(i))
                Advance = True
                ' Gauges with data index 22, 23 or 45 are left out only when both level sensors
                ' are disabled.
                If (Gage.DataIndex = 22 Or Gage.DataIndex = 23 Or Gage.DataIndex = 45) Then
                    If Skip Then Advance = False
                End If
                If Advance Then
                    s = Gage.Description & vbCrLf
                    disp_str(s, JUST_MODE.LEFT, colleft, ColRight, 721, 282)
                    'Check for column breaks
                    If GetCurrentY() > (BottomY - 36) Then
                        ' A break is taken 36 points above BottomY (721 − 36 = 685). The column
                        ' moves by the exact ColWidth, 282.5, and the cursor goes back to the
                        ' column top.
                        colleft += ColWidth
                        ColRight += ColWidth
                        Me.MoveA(ColTop, colleft)
                    End If
                End If
            Catch ex As Exception
                'Not important...
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Formats one row of a fuel-level table: an 8-character reading column, then the volume. The
    ''' first point is labelled Empty and the last Full. If there is only one point, Case 0 matches
    ''' first, so it is labelled Empty.
    ''' </summary>
    Private Function FormatRdg(ByVal idx As String, ByVal rdg_str As String, ByVal lvl As CfgData.f_lvl_struct) As String
        Dim s As String
        Dim rdg As String

        Dim full_rdg As String = ""
        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat

        rdg = ""
        Select Case EDM.Cfg.fuel_sensor_type
            Case CfgData.FS_TYPE.NONE
                rdg = "n/a".PadRight(8)
            Case CfgData.FS_TYPE.BOTH, CfgData.FS_TYPE.AUTO_SEL
                rdg = lvl.rdg.ToString.PadRight(8)
            Case CfgData.FS_TYPE.CAPACITIVE
                rdg = lvl.rdg.ToString.PadRight(8)
            Case CfgData.FS_TYPE.RESISTIVE
                nfi.NumberDecimalDigits = 1
                ' Resistive readings are stored in tenths of an ohm and voltage readings in
                ' millivolts, e.g. 1235 prints as "123.5" and 2500 as "2.500".
                rdg = (lvl.rdg / 10).ToString("F", nfi).PadRight(8)
            Case CfgData.FS_TYPE.VOLTS
                nfi.NumberDecimalDigits = 3
                rdg = (lvl.rdg / 1000).ToString("F", nfi).PadRight(8)
        End Select
        s = lvl.val.ToString.PadRight(8)
        Select Case idx
            ' Every label is padded to 20 characters so the reading column starts at the same
            ' place as the unit header in OutputTankData.
            Case 0 : full_rdg &= "*    Empty:         "
            Case (EDM.Cfg.fuel_sensor_pts - 1) : full_rdg &= "*    Full:          "
            Case Else : full_rdg &= "*                   "
        End Select
        full_rdg &= rdg & rdg_str
        ' Volumes get one decimal for FuelUnitsIndex 0 and none otherwise, using "F" with nfi's
        ' digit count.
        If EDM.FuelUnitsIndex = 0 Then
            nfi.NumberDecimalDigits = 1
        Else
            nfi.NumberDecimalDigits = 0
        End If
        full_rdg &= lvl.val.ToString("F", nfi) & vbCrLf

        Return full_rdg

    End Function

    ''' <summary>
    ''' Builds a tank's calibration table: a title, a unit header matching the sensor type, and one
    ''' row per sensor point. It returns True when the table goes to the second page and False when
    ''' it printed fully here.
    ''' </summary>
    Private Function OutputTankData(ByVal title As String, ByRef data() As CfgData.f_lvl_struct) As Boolean
        Dim i As Integer
        Dim rdg_str As String = ""
        Dim s As String

        s = vbCrLf & title & vbCrLf
        s &= "*                   "
        ' The sensor-unit header is padded to 8 characters to sit over the reading column of each
        ' row.
        Select Case EDM.Cfg.fuel_sensor_type
            Case CfgData.FS_TYPE.NONE, CfgData.FS_TYPE.BOTH, CfgData.FS_TYPE.AUTO_SEL 'Nothing to do in these cases
                s &= "        "
            Case CfgData.FS_TYPE.CAPACITIVE
                s &= "Hz      "
            Case CfgData.FS_TYPE.RESISTIVE
                s &= "Ohms    "
            Case CfgData.FS_TYPE.VOLTS
                s &= "Volts   "
        End Select
        s &= EDM.FuelUnits & vbCrLf

        ' With fuel_sensor_pts 0 the table has only its title and header.
        For i = 0 To EDM.Cfg.fuel_sensor_pts - 1
            s &= FormatRdg(i, rdg_str, data(i))
        Next
        'Check to see if we'll fit on this page.  If there isn't a lot left, just go to the next page
        If Page2_Text = "" And GetCurrentY() < 641 Then
            ' Tables are tried on this page only while nothing has been deferred yet and more than
            ' 80 points remain above 721. If disp_str runs out of columns, the whole table text is
            ' kept for the second page.
            If disp_str(s, JUST_MODE.LEFT, ColLeft, ColRight, 721, 282) = False Then
                'Not all of the data fit on the left column
                Page2_Text = s
                Return True         'We need a second page
            End If
        Else
            ' Once any text is deferred, every later table goes to page 2 as well, so the tables
            ' keep their order.
            Page2_Text &= s
            s = ""
            Return True             'This data goes to page 2
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the fuel section: tank sizes, K-factors and units. Sensor type and balance alarm are
    ''' shown only when a tank count is reported; types other than capacitive, resistive or voltage
    ''' print "unknown".
    ''' </summary>
    Private Function FormatFuelData() As String
        Dim Empty As Boolean
        Dim s As String = ""
        Dim Sens_str, sens_type As String
        Dim d_div As Integer = 10

        Sens_str = ""
        sens_type = "unknown"
        Empty = (EDM.FuelTankCnt = 0)
        If EDM.Cfg.units_idx > 0 Then d_div = 1

        Select Case EDM.Cfg.fuel_sensor_type
            Case CfgData.FS_TYPE.CAPACITIVE
                Sens_str = "Hz     "
                sens_type = "Capacitive"
            Case CfgData.FS_TYPE.RESISTIVE
                Sens_str = "Ohms   "
                sens_type = "Resistive"
            Case CfgData.FS_TYPE.VOLTS
                Sens_str = "Volts  "
                sens_type = "Voltage"
        End Select

        s &= "Main tank usable:   " & EDM.MainTankSize.ToString.PadRight(4) & EDM.FuelUnits & vbCrLf
        s &= "Aux tank usable:    " & EDM.Cfg.aux_tank.ToString.PadRight(4) & EDM.FuelUnits & vbCrLf
        s &= "K-Factor 1:         " & EDM.Cfg.kf1 & vbCrLf
        s &= "K-Factor 2:         " & EDM.Cfg.kf2 & vbCrLf
        s &= "Fuel units:         " & EDM.FuelUnits & vbCrLf
        If Empty = False Then
            s &= "Level sensor type:  " & sens_type & vbCrLf
            ' The balance alarm line appears only on firmware newer than 107775, and a value of 0
            ' prints "n/a".
            If EDM.FullVersion > 107775 Then
                s &= "Fuel Balance alarm: "
                If EDM.Cfg.FuelBalAlarm > 0 Then
                    s &= EDM.Cfg.FuelBalAlarm & " % difference"
                Else
                    s &= "n/a"
                End If
                s &= vbCrLf
            End If
        End If
        s &= vbCrLf
        Return s

    End Function

    ''' <summary>
    ''' Finds a font size for str by lowering it 0.5 pt at a time while the measuring SetText call
    ''' (last argument True) returns True, then draws one line below the current position and
    ''' restores the Y position.
    ''' </summary>
    Private Function disp_val(ByRef str As String, ByVal jmode As JUST_MODE, ByRef colleft As Single, ByRef right As Single) As Single
        Dim Delta As Single = TextHeight("A", Nothing, 0)
        Dim fit As Boolean = False
        Dim tstr As String
        Dim fsize As Single

        'Sets the  TEXT  justified
        Dim data_y As Single = GetCurrentY()
        fit = False
        fsize = Me.FontSize
        While fit = False
            tstr = str
            If Me.SetText(tstr, jmode, colleft, right, Nothing, fsize, True) Then
                fsize -= 0.5
                ' Stops once the size drops below 3. A text that never fits is drawn at 2.5 pt (3
                ' → 2.5, then exit).
                If fsize < 3 Then
                    Exit While
                End If
            Else
                fit = True
            End If
        End While
        tstr = str
        MoveA(-99999, colleft) : MoveR(Delta, -99999)
        SetText(tstr, jmode, colleft, right, Nothing, fsize, False)

        'Reset for more text
        MoveA(data_y, -99999)
        Return fsize

    End Function

    ''' <summary>
    ''' Writes str in the current column and returns False when no column is left. right is an
    ''' Integer, so a Single edge passed by reference comes back rounded to whole points.
    ''' </summary>
    Private Function disp_str(ByRef str As String, ByVal jmode As JUST_MODE, ByRef colleft As Single, ByRef right As Integer, Optional ByRef col_depth As Integer = 0, Optional ByRef col_width As Integer = 0) As Boolean
        Dim fit As Boolean = True
        Dim t_h As Single = TextHeight("A", Nothing, 0) * 0.85
        Dim data_y As Integer = CInt(GetCurrentY())
        Dim depth As Integer = 742

        ' Without a column depth the bottom limit is the full page height, 742.
        If col_depth > 0 Then depth = col_depth
        Do While fit
            MoveA(-99999, colleft)
            ' Past the bottom, the column moves right by col_width. From the first column, 12 +
            ' 282 = 294 is still allowed, but a further spill to 576 is over 500 and returns
            ' False, so a page holds at most two columns.
            If GetCurrentY() > depth Then
                If col_width > 0 Then
                    colleft += col_width : right += col_width
                    MoveA(ColTop, colleft)
                    If colleft > 500 Then Return False
                Else
                    Return False
                End If
            End If
            ' Each pass moves the cursor down by 85% of a line height before writing. The loop
            ' repeats while SetText returns True and ends, returning True, when it returns False.
            MoveR(t_h, -99999)
            fit = SetText(str, jmode, colleft, right, Nothing, -1, False)
        Loop

        Return True
    End Function

End Class
#End Region
