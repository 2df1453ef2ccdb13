''' <summary>
''' Builds a default set of 28 gauge definitions, each paired with a range record, and a small table
''' of 15 mapped slots whose values fall within the Gauges index range. Both constructors call init,
''' which first fills every Limits entry and then creates each Gauge from the Limits entry at the
''' same index, so the Limits pass must run first. Most choices read the shared EDM object:
''' EGT_Is_F, diesel mode, firmware number, transducer type, tank count, cylinder count and model
''' number. Each such read sits in its own Try, so a failure drops only that entry to a fixed
''' fallback and the rest still run.
''' </summary>
<Serializable()> Public Class PistonDisplay
    ''' <summary>
    ''' Indexes 0 to 27 hold 28 gauges. For every entry built in init, the second Gauge argument
    ''' equals this index, except the two spares at 26 and 27, which pass 255 for both leading
    ''' arguments.
    ''' </summary>
    Public Gauges(27) As Gauge
    ''' <summary>
    ''' Range record for each gauge, at the same index as the Gauge that receives it. Every
    ''' LimitData built here has a first argument equal to the number of meaningful values that
    ''' follow; the rest of the six slots are zero padding. The meaningful values are
    ''' non-decreasing; for example, VOLTS is (5, 240, 240, 260, 300, 300, 0), which carries five
    ''' values.
    ''' </summary>
    Public Limits(27) As LimitData
    ''' <summary>
    ''' Fifteen slots, but init sets only 0 to 13, so slot 14 stays at the Byte default of 0.
    ''' </summary>
    Public MappedGauges(14) As Byte

    ''' <summary>
    ''' vers is used only to choose the OAT gauge's fifth argument. Everything else comes from
    ''' settings, command-line arguments and the EDM object.
    ''' </summary>
    Private Sub init(ByVal vers As Integer)

        Dim lcnt As Integer
        Dim cmdargs() As String
        ' GetCommandLineArgs returns the program path as element 0, so lcnt above 1 means at least
        ' one real argument was given.
        cmdargs = System.Environment.GetCommandLineArgs
        lcnt = cmdargs.Length
        ' Used only for the tank-size ranges below. It starts at 10, so it stays 10 if reading
        ' EDM.FuelUnits fails.
        Dim fuel_flw_mult As Integer = 10
        If lcnt > 1 Then
            ' AutoLoad becomes True when arguments are present and either bit 128 of DebugLevel or
            ' KeyMaker is set. This method never sets it False, so an earlier True survives. It
            ' later decides the MappedGauges(2) override.
            If (My.Settings.DebugLevel And 128) <> 0 Then
                AutoLoad = True
            End If
            If KeyMaker Then
                AutoLoad = True
            End If

        End If
        Try
            ' FuelUnits 0 gives 10 and any other value gives 1. With a tank size of 50, the tank
            ' range tops become 500 or 50 later.
            fuel_flw_mult = IIf(EDM.FuelUnits = 0, 10, 1)
        Catch ex As Exception
        End Try


        Try
            ' Bit 4 of the first EDM gauge's dp_loc picks the AMPS range: set gives four values
            ' from -25 to 25, clear gives three from 0 to 100. The same test repeats before
            ' Gauges(0) is built, so the colours match the range.
            If (EDM.Gauges(0).DispCfg.dp_loc And 4) <> 0 Then
                Limits(0) = New LimitData(4, -25, 0, 25, 25, 0, 0)

            Else
                Limits(0) = New LimitData(3, 0, 100, 100, 0, 0, 0)    ' AMPS
            End If

        Catch ex As Exception
            ' If reading the bit fails, the -25 to 25 form is used, matching the Gauges(0)
            ' fallback.
            Limits(0) = New LimitData(4, -25, 0, 25, 25, 0, 0)    ' AMPS

        End Try

        Limits(1) = New LimitData(5, 240, 240, 260, 300, 300, 0)              ' VOLTS
        Try
            ' EGT_Is_F chooses between two complete value sets for CDT, CHT, CLD, DIF, HCHT,
            ' OIL-T, EGT and TIT. Within each set, CDT_is_CRB and Diesel_Enable choose further.
            ' EGT and TIT (indexes 6 and 20) always receive identical ranges.
            If EDM.Cfg.EGT_Is_F Then
                If EDM.CDT_is_CRB Then
                    Limits(2) = New LimitData(3, 0, 125, 125, 0, 0, 0)              ' CDT
                Else
                    Limits(2) = New LimitData(3, 100, 300, 350, 0, 0, 0)              ' CDT
                End If
                Limits(3) = New LimitData(4, 250, 425, 450, 500, 0, 0)   ' CHT
                Limits(4) = New LimitData(3, 0, 60, 100, 0, 0, 0)        ' CLD
                Limits(5) = New LimitData(3, 0, 500, 700, 0, 0, 0)        ' DIF
                Limits(9) = New LimitData(4, 250, 450, 475, 500, 0, 0)        ' HCHT
                Limits(16) = New LimitData(4, 100, 100, 230, 250, 0, 0)        ' OIL-T
                If EDM.Cfg.Diesel_Enable Then
                    Limits(6) = New LimitData(4, 200, 390, 1340, 1400, 0, 0)        ' EGT 9900js
                    Limits(20) = New LimitData(4, 200, 390, 1340, 1400, 0, 0)        ' Tit 9900js
                Else
                    Limits(6) = New LimitData(4, 850, 1550, 1650, 1700, 0, 0)        ' EGT
                    Limits(20) = New LimitData(4, 850, 1550, 1650, 1700, 0, 0)        ' Tit
                End If
            Else
                If EDM.CDT_is_CRB Then
                    Limits(2) = New LimitData(3, -20, 50, 50, 0, 0, 0)              ' CDT
                Else
                    Limits(2) = New LimitData(3, 50, 150, 200, 0, 0, 0)              ' CDT
                End If
                Limits(3) = New LimitData(4, 130, 215, 235, 260, 0, 0)   ' CHT
                Limits(4) = New LimitData(3, 0, 15, 25, 0, 0, 0)        ' CLD
                Limits(5) = New LimitData(3, 0, 260, 300, 0, 0, 0)        ' DIF
                Limits(9) = New LimitData(4, 130, 215, 235, 260, 0, 0)        ' HCHT
                Limits(16) = New LimitData(4, 0, 30, 110, 125, 0, 0)        ' OIL-T
                If EDM.Cfg.Diesel_Enable Then
                    Limits(6) = New LimitData(4, 180, 200, 725, 760, 0, 0)        ' EGT 9900js
                    Limits(20) = New LimitData(4, 180, 200, 725, 760, 0, 0)        ' Tit 9900js
                Else
                    Limits(6) = New LimitData(4, 475, 850, 900, 950, 0, 0)        ' EGT
                    Limits(20) = New LimitData(4, 475, 850, 900, 950, 0, 0)        ' Tit
                End If
            End If
        Catch ex1 As Exception
            ' The fallback repeats the EGT_Is_F, non-CRB, non-diesel values. A failure partway
            ' through the block therefore overwrites any entries already set with one consistent
            ' set.
            Limits(2) = New LimitData(3, 100, 300, 350, 0, 0, 0)              ' CDT
            Limits(3) = New LimitData(4, 250, 425, 450, 500, 0, 0)   ' CHT
            Limits(4) = New LimitData(3, 0, 60, 100, 0, 0, 0)        ' CLD
            Limits(5) = New LimitData(3, 0, 500, 700, 0, 0, 0)        ' DIF
            Limits(9) = New LimitData(4, 250, 450, 475, 500, 0, 0)        ' HCHT
            Limits(16) = New LimitData(4, 100, 100, 230, 250, 0, 0)        ' OIL-T
            Limits(6) = New LimitData(4, 850, 1550, 1650, 1700, 0, 0)        ' EGT
            Limits(20) = New LimitData(4, 850, 1550, 1650, 1700, 0, 0)        ' Tit

        End Try

        Limits(7) = New LimitData(3, 0, 10, 250, 0, 0, 0)       ' FUEL-PF
        Try
            ' Above 107827, transducer types 3, 4 and 5 share the 0-50-85-100 range. At or below
            ' it, type 3 gets 0-150-350-400 and types 4 and 5 get 0-200-450-500. Any other type,
            ' or a failed read, gives 0-5-80-100.
            If EDM.FullVersion > 107827 Then
                Select Case EDM.Cfg.FPTransducer
                    Case 3, 4, 5 ' High Pressure Injection/turbocharged engine
                        Limits(8) = New LimitData(4, 0, 50, 85, 100, 0, 0)    ' FUEL-P
                    Case Else
                        Limits(8) = New LimitData(4, 0, 5, 80, 100, 0, 0)    ' FUEL-P
                End Select
            Else
                Select Case EDM.Cfg.FPTransducer
                    Case 3 ' High Pressure Injection/turbocharged engine
                        Limits(8) = New LimitData(4, 0, 150, 350, 400, 0, 0)    ' FUEL-P
                    Case 4, 5
                        Limits(8) = New LimitData(4, 0, 200, 450, 500, 0, 0)    ' FUEL-P
                    Case Else
                        Limits(8) = New LimitData(4, 0, 5, 80, 100, 0, 0)    ' FUEL-P
                End Select
            End If
        Catch ex As Exception

            Limits(8) = New LimitData(4, 0, 5, 80, 100, 0, 0)    ' FUEL-P
        End Try
        Limits(10) = New LimitData(2, 0, 199, 0, 0, 0, 0)   ' HP
        Limits(11) = New LimitData(3, 100, 300, 350, 0, 0, 0)      ' IAT
        ' Two-value defaults for the tank gauges. Later blocks may overwrite them, and the Catch
        ' of the Gauges(12) block restores these same values.
        Limits(12) = New LimitData(2, 0, 375, 0, 0, 0, 0)      ' L FUEL
        Limits(13) = New LimitData(2, 0, 375, 0, 0, 0, 0)      ' R FUEL
        Try
            ' Above 107770 the tank ranges gain a third value. That result stays if the tank-count
            ' block below does not apply or fails.
            If (EDM.FullVersion > 107770) Then
                Limits(12) = New LimitData(3, 0, 50, 375, 0, 0, 0)      ' L FUEL
                Limits(13) = New LimitData(3, 0, 50, 375, 0, 0, 0)      ' R FUEL
            End If
        Catch ex As Exception

        End Try
        Try
            If EDM.FullVersion >= 107880 Then
                If EDM.FuelTankCnt > 2 Then ' probably the super EDM
                    ' Ranges scale with the configured tank size: with LeftTankSize 50 and
                    ' multiplier 10, tmp6 = 50*10/5 = 100 and the top is 500. Convert.ToInt16
                    ' rounds the Double and throws when a value exceeds the Int16 range. The Catch
                    ' absorbs that, leaving whichever tank entries were not yet replaced.
                    Dim tmp6 As Int16 = System.Convert.ToInt16(EDM.Cfg.LeftTankSize * fuel_flw_mult / 5)
                    Dim tmp7 As Int16 = System.Convert.ToInt16(EDM.Cfg.LeftAuxTankSize * fuel_flw_mult / 5)
                    Limits(12) = New LimitData(3, 0, tmp6, System.Convert.ToInt16(EDM.Cfg.LeftTankSize * fuel_flw_mult), 0, 0, 0) ' Fwd Fuel
                    Limits(13) = New LimitData(3, 0, tmp7, System.Convert.ToInt16(EDM.Cfg.LeftAuxTankSize * fuel_flw_mult), 0, 0, 0) ' Aux Fuel
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            ' Diesel mode gives a five-value MAP range. Otherwise, or on a failed read, the range
            ' is the three values 150-320-350.
            If EDM.Cfg.Diesel_Enable Then
                Limits(14) = New LimitData(5, 0, 160, 350, 880, 1000, 0)   'Map
            Else
                Limits(14) = New LimitData(3, 150, 320, 350, 0, 0, 0)   'Map
            End If
        Catch ex As Exception
            Limits(14) = New LimitData(3, 150, 320, 350, 0, 0, 0)   'Map
        End Try

        Limits(15) = New LimitData(4, -50, 27, 32, 100, 0, 0)       ' OAT
        ' The only six-value range; its Gauge passes five colours, RED YELLOW GREEN YELLOW RED.
        Limits(17) = New LimitData(6, 0, 10, 30, 80, 100, 100)        ' OIL-P
        Limits(18) = New LimitData(3, 0, 100, 750, 0, 0, 0)       ' FUEL REM
        Try
            If EDM.Cfg.Diesel_Enable Then
                Limits(19) = New LimitData(4, 1500, 2200, 2350, 2400, 0, 0)        ' RPM
            Else
                ' Non-diesel engines with more than six cylinders get 600-2200. Six or fewer, or a
                ' failed read, get 2000-2700.
                If EDM.Cylinders > 6 Then
                    Limits(19) = New LimitData(3, 600, 2200, 2200, 0, 0, 0)        ' RPM
                Else
                    Limits(19) = New LimitData(3, 2000, 2700, 2700, 0, 0, 0)        ' RPM
                End If
            End If
        Catch ex As Exception
            Limits(19) = New LimitData(3, 2000, 2700, 2700, 0, 0, 0)        ' RPM

        End Try
        Limits(21) = New LimitData(2, 0, 1000, 0, 0, 0, 0)      ' Fuel USD
        Try
            ' Model numbers below 930 get 0-8-150; the rest, and failed reads, get 0-45-400.
            ' Gauges(22) repeats the same test for its fifth argument.
            If EDM.ModelNumber < 930 Then
                Limits(22) = New LimitData(3, 0, 8, 150, 0, 0, 0)        ' ENDURANCE
            Else
                Limits(22) = New LimitData(3, 0, 45, 400, 0, 0, 0)        ' ENDURANCE
            End If
        Catch ex As Exception
            Limits(22) = New LimitData(3, 0, 45, 400, 0, 0, 0)        ' ENDURANCE

        End Try
        Limits(23) = New LimitData(2, 0, 1000, 0, 0, 0, 0)      ' MPG
        Limits(24) = New LimitData(2, 0, 1000, 0, 0, 0, 0)      ' FUEL REQ
        Limits(25) = New LimitData(3, 0, 100, 1000, 0, 0, 0)        ' FUEL RES
        Limits(26) = New LimitData(2, 0, 100, 0, 0, 0, 0)        ' SPARE
        Limits(27) = New LimitData(2, 0, 100, 0, 0, 0, 0)        ' SPARE

        Try
            ' From here each Gauge takes the Limits entry at its own index, so every Limits
            ' assignment above must already be done.
            If (EDM.Gauges(0).DispCfg.dp_loc And 4) <> 0 Then
                Gauges(0) = New Gauge(0, 0, Limits(0), "AMPS", 20, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "AMP")              ' AMPS

            Else
                Gauges(0) = New Gauge(0, 0, Limits(0), "AMPS", 24, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "AMP")              ' AMPS
            End If

        Catch ex As Exception
            Gauges(0) = New Gauge(0, 0, Limits(0), "AMPS", 20, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "AMP")              ' AMPS

        End Try

        Gauges(1) = New Gauge(1, 1, Limits(1), "VOLTS", 1, "RED", "YELLOW", "GREEN", "RED", "CLEAR", "WHITE", "VDC")              ' VOLTS
        Try
            ' CDT_is_CRB changes the title to CRB and the second colour to GREEN. Limits(2) was
            ' already chosen by the same flag.
            If EDM.CDT_is_CRB Then
                Gauges(2) = New Gauge(2, 2, Limits(2), "CRB", 0, "GREEN", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "DEG")              ' CDT
            Else

                Gauges(2) = New Gauge(2, 2, Limits(2), "CDT", 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "DEG")              ' CDT
            End If
        Catch ex As Exception
            Gauges(2) = New Gauge(2, 2, Limits(2), "CDT", 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "DEG")              ' CDT


        End Try
        Gauges(3) = New Gauge(3, 3, Limits(3), "CHT", 0, "GREEN", "YELLOW", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")             ' CHT
        ' The first Gauge argument does not follow the array index. It runs 0, 1, 2, 3, then 9,
        ' 10, 11, then 17 onward, with 45 in one tank case.
        Gauges(4) = New Gauge(9, 4, Limits(4), "CLD", 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "DEG/MIN")              ' CLD
        Gauges(5) = New Gauge(10, 5, Limits(5), "DIF", 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "DEG")              ' DIF
        Try
            If EDM.Cfg.Diesel_Enable Then
                Gauges(6) = New Gauge(11, 6, Limits(6), "EGT", 0, "YELLOW", "GREEN", "RED", "YELLOW", "CLEAR", "WHITE", "DEG")              ' EGT 9900JS

            Else
                Gauges(6) = New Gauge(11, 6, Limits(6), "EGT", 0, "GREEN", "YELLOW", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")              ' EGT
            End If
        Catch ex As Exception
            Gauges(6) = New Gauge(11, 6, Limits(6), "EGT", 0, "GREEN", "YELLOW", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")              ' EGT

        End Try

        Gauges(7) = New Gauge(17, 7, Limits(7), "FUEL-FLW", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GPH")              ' FUEL-PF

        Try
            ' The nesting is the reverse of the Limits(8) block but covers the same cases. Only
            ' transducer 3, 4 or 5 above 107827 gets fifth argument 0; every other case gets 1.
            Select Case EDM.Cfg.FPTransducer
                Case 3, 4, 5 ' High Pressure Injection/turbocharged engine
                    If EDM.FullVersion > 107827 Then
                        Gauges(8) = New Gauge(18, 8, Limits(8), "FUEL-P", 0, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "PSI")    ' FUEL-P 'Turbo
                    Else
                        Gauges(8) = New Gauge(18, 8, Limits(8), "FUEL-P", 1, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "PSI")    ' FUEL-P 'Turbo

                    End If
                Case Else
                    Gauges(8) = New Gauge(18, 8, Limits(8), "FUEL-P", 1, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "PSI")    ' FUEL-P
            End Select
        Catch ex As Exception
            Gauges(8) = New Gauge(18, 8, Limits(8), "FUEL-P", 1, "RED", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "PSI")    ' FUEL-P
        End Try
        Gauges(9) = New Gauge(19, 9, Limits(9), "HCHT", 0, "GREEN", "YELLOW", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")              ' HCHT
        Gauges(10) = New Gauge(20, 10, Limits(10), "HP", 0, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "% HP")             ' HP

        Gauges(11) = New Gauge(21, 11, Limits(11), "IAT", 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "DEG")              ' IAT
        Try
            If (EDM.FullVersion > 107770) Then
                ' DisplayForeAftTanks takes precedence and titles the pair FORWARD and AFT.
                ' Otherwise, firmware at least 107880 with more than two tanks titles them MAIN
                ' and AUX and gives the second gauge first argument 45 instead of 23.
                If EDM.Cfg.DisplayForeAftTanks Then
                    Gauges(12) = New Gauge(22, 12, Limits(12), "FORWARD", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' Fwd FUEL
                    Gauges(13) = New Gauge(23, 13, Limits(13), "AFT", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' Aft FUEL
                Else
                    Try
                        If EDM.FullVersion >= 107880 Then
                            If EDM.FuelTankCnt > 2 Then ' probably the super EDM

                                Gauges(12) = New Gauge(22, 12, Limits(12), "MAIN", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' L FUEL
                                Gauges(13) = New Gauge(45, 13, Limits(13), "AUX", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' R FUEL
                            Else

                                Gauges(12) = New Gauge(22, 12, Limits(12), "LEFT", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' L FUEL
                                Gauges(13) = New Gauge(23, 13, Limits(13), "RIGHT", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")
                            End If
                        Else

                            Gauges(12) = New Gauge(22, 12, Limits(12), "LEFT", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' L FUEL
                            Gauges(13) = New Gauge(23, 13, Limits(13), "RIGHT", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")
                        End If

                    Catch ex As Exception
                        Gauges(12) = New Gauge(22, 12, Limits(12), "LEFT", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' L FUEL
                        Gauges(13) = New Gauge(23, 13, Limits(13), "RIGHT", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")

                    End Try

                End If
            Else
                ' At or below 107770 the tank gauges show a single GREEN band, matching the
                ' two-value ranges from the defaults.
                Gauges(12) = New Gauge(22, 12, Limits(12), "LEFT", 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' L FUEL
                Gauges(13) = New Gauge(23, 13, Limits(13), "RIGHT", 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' R FUEL

            End If

        Catch ex As Exception
            ' A failure anywhere in this block resets both tank ranges to the two-value defaults
            ' before rebuilding the gauges. Range and colours therefore stay paired even if the
            ' tank-count code had changed Limits.
            Limits(12) = New LimitData(2, 0, 375, 0, 0, 0, 0)      ' L FUEL
            Limits(13) = New LimitData(2, 0, 375, 0, 0, 0, 0)      ' R FUEL
            Gauges(12) = New Gauge(22, 12, Limits(12), "LEFT", 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' L FUEL
            Gauges(13) = New Gauge(23, 13, Limits(13), "RIGHT", 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' R FUEL


        End Try
        Try
            If EDM.Cfg.Diesel_Enable Then
                Gauges(14) = New Gauge(24, 14, Limits(14), "MAP", 1, "CLEAR", "YELLOW", "GREEN", "CLEAR", "CLEAR", "WHITE", "in Hg")                ' MAP
            Else
                Gauges(14) = New Gauge(24, 14, Limits(14), "MAP", 1, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "in Hg")                ' MAP
            End If

        Catch ex As Exception
            Gauges(14) = New Gauge(24, 14, Limits(14), "MAP", 1, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "in Hg")                ' MAP

        End Try
        ' vers above 105 gives the OAT gauge fifth argument 128, otherwise 0. The parameterless
        ' constructor passes 105, so it takes the 0 branch.
        If vers > 105 Then

            Gauges(15) = New Gauge(25, 15, Limits(15), "OAT", 128, "GREEN", "GREEN", "GREEN", "CLEAR", "CLEAR", "WHITE", "DEG")               ' OAT
        Else
            Gauges(15) = New Gauge(25, 15, Limits(15), "OAT", 0, "GREEN", "GREEN", "GREEN", "CLEAR", "CLEAR", "WHITE", "DEG")               ' OAT
        End If
        Gauges(16) = New Gauge(26, 16, Limits(16), "OIL-T", 0, "YELLOW", "GREEN", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")              ' OIL-T
        Gauges(17) = New Gauge(27, 17, Limits(17), "OIL-P", 0, "RED", "YELLOW", "GREEN", "YELLOW", "RED", "WHITE", "PSI")              ' OIL-P
        Gauges(18) = New Gauge(28, 18, Limits(18), "FUEL REM", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' FUEL REM
        Try
            If EDM.Cfg.Diesel_Enable Then
                ' Diesel RPM uses three colours to match its four-value range. The two non-diesel
                ' RPM ranges have three values and two colours.
                Gauges(19) = New Gauge(29, 19, Limits(19), "RPM", 0, "GREEN", "YELLOW", "RED", "CLEAR", "CLEAR", "WHITE", "")              ' RPM
            Else
                Gauges(19) = New Gauge(29, 19, Limits(19), "RPM", 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "")              ' RPM
            End If
        Catch ex As Exception
            Gauges(19) = New Gauge(29, 19, Limits(19), "RPM", 0, "GREEN", "RED", "CLEAR", "CLEAR", "CLEAR", "WHITE", "")              ' RPM
        End Try


        Try
            If EDM.Cfg.Diesel_Enable Then
                ' Diesel mode gives TIT the YELLOW GREEN RED YELLOW sequence, the same as EGT.
                Gauges(20) = New Gauge(30, 20, Limits(20), "TIT", 0, "YELLOW", "GREEN", "RED", "YELLOW", "CLEAR", "WHITE", "DEG")              '  TIT
            Else
                Gauges(20) = New Gauge(30, 20, Limits(20), "TIT", 0, "GREEN", "YELLOW", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")              '  TIT
            End If
        Catch ex As Exception
            Gauges(20) = New Gauge(30, 20, Limits(20), "TIT", 0, "GREEN", "YELLOW", "RED", "CLEAR", "CLEAR", "WHITE", "DEG")              '  TIT
        End Try

        Gauges(21) = New Gauge(31, 21, Limits(21), "FUEL USD", 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' FUEL USD
        Try
            If EDM.ModelNumber < 930 Then
                Gauges(22) = New Gauge(32, 22, Limits(22), "ENDURNCE", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "MIN")      ' ENDURANCE
            Else
                Gauges(22) = New Gauge(32, 22, Limits(22), "ENDURNCE", 0, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "MIN")      ' ENDURANCE

            End If
        Catch ex As Exception
            Gauges(22) = New Gauge(32, 22, Limits(22), "ENDURNCE", 0, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "MIN")      ' ENDURANCE

        End Try
        Gauges(23) = New Gauge(33, 23, Limits(23), "MPG", 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "MPG")              ' MPG
        Gauges(24) = New Gauge(34, 24, Limits(24), "FUEL REQ", 1, "GREEN", "CLEAR", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' TR FUEL

        Gauges(25) = New Gauge(35, 25, Limits(25), "FUEL RES", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "GAL")              ' FUEL RES
        ' The spares pass 255 for both leading arguments and have empty unit text.
        Gauges(26) = New Gauge(255, 255, Limits(26), "Spare1", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "")              'SPARE
        Gauges(27) = New Gauge(255, 255, Limits(27), "Spare2", 1, "RED", "GREEN", "CLEAR", "CLEAR", "CLEAR", "WHITE", "")              ' SPARE

        ' Default mapping for slots 0 to 13. Slot 2 starts at 8, the index of the FUEL-P gauge.
        MappedGauges(0) = 16
        MappedGauges(1) = 17
        MappedGauges(2) = 8
        MappedGauges(3) = 1
        MappedGauges(4) = 0
        MappedGauges(5) = 15
        MappedGauges(6) = 7
        MappedGauges(7) = 12
        MappedGauges(8) = 13
        MappedGauges(9) = 19
        MappedGauges(10) = 14
        MappedGauges(11) = 10
        MappedGauges(12) = 6
        MappedGauges(13) = 3
        Try
            ' When AutoLoad is False and FuelP_Enable is False, slot 2 switches from FUEL-P (8) to
            ' FUEL REM (18). A failed read keeps 8.
            If AutoLoad = False Then
                If EDM.Cfg.FuelP_Enable = False Then
                    MappedGauges(2) = 18
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds the gauges as for version 105.
    ''' </summary>
    Public Sub New()

        init(105)
    End Sub
    ''' <summary>
    ''' Passes the caller's version straight to init; only values above 105 change the OAT gauge.
    ''' </summary>
    Public Sub New(ByVal edm_version As Integer)

        init(edm_version)
    End Sub
End Class
