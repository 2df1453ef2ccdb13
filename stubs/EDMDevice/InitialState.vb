' Stands in for the EDM instrument: the state a piston EDM900 (VER 107 BLD 885, non-primary) holds
' when the stand-in starts. Image layout as EzConfig's CalData/CfgData read it: a 40-byte
' calibration header of big-endian words, then the configuration block at byte 40.
Partial Module EDMDevice
    Const CFG As Integer = 40

    Private Sub PutW(ByVal data() As Byte, ByVal offset As Integer, ByVal value As Integer)
        data(offset) = CByte((value >> 8) And &HFF)
        data(offset + 1) = CByte(value And &HFF)
    End Sub

    Private Function GetW(ByVal data() As Byte, ByVal offset As Integer) As Integer
        Dim v As Integer = data(offset) * 256 + data(offset + 1)
        If v > 32767 Then v -= 65536
        Return v
    End Function

    Private Sub PutText(ByVal data() As Byte, ByVal offset As Integer, ByVal text As String, ByVal length As Integer)
        text = text.PadRight(length)
        For i As Integer = 0 To length - 1
            data(offset + i) = CByte(Asc(text(i)))
        Next
    End Sub

    ''' <summary>
    ''' Values are raw (as stored); the comments give what the program reads. They pass the
    ''' program's save checks: bat_lo &lt;&gt; 0, egt_dif &gt;= 10, hp_c &gt;= 20, low_end &gt;= 2,
    ''' low_rem &gt;= 10, rpm_lim &lt;= rpm_hi. cfg7 bit &amp;H8000 (primary) and cfg2 bit 4 (turbine) clear.
    ''' </summary>
    Private Function InitialImage() As Byte()
        Dim d(IMAGE_SIZE - 1) As Byte
        PutW(d, 26, 600)            ' reft_rdg
        PutW(d, 28, 59)             ' reft_val (OAT reference)
        PutW(d, 30, 1234)           ' ser_num
        PutW(d, 32, 107)            ' version
        PutW(d, CFG + 0, &H783F)    ' cfg0: CHT1-4, EGT1-4, amps, volts
        PutW(d, CFG + 2, &HFE10)    ' cfg1: fuel-p, MAP, oil-p, EGT in F, fuel flow, RPM, OAT, oil-t
        PutW(d, CFG + 8, 20)        ' amp_lim 100
        PutW(d, CFG + 10, 0)        ' aux_tank
        d(CFG + 12) = 24 : d(CFG + 13) = 30   ' bat_lo 120, bat_hi 150
        d(CFG + 16) = 92 : d(CFG + 17) = 50   ' hi_cht 460, egt_dif 500
        d(CFG + 18) = 0 : d(CFG + 19) = 30    ' fp_lo, fp_hi
        PutW(d, CFG + 24, 125)      ' hp_c
        PutW(d, CFG + 26, 2900)     ' kf1
        PutW(d, CFG + 28, 512)      ' amps1_rdg
        PutW(d, CFG + 30, 45)       ' low_end
        PutW(d, CFG + 32, 10)       ' low_rem 100
        PutW(d, CFG + 74, 75)       ' main_tank 75 gal (the level gauges' 37.5 each, FUEL REM's 75.0)
        PutW(d, CFG + 76, 64)       ' map_lim 320
        PutW(d, CFG + 80, 299)      ' map_val
        PutText(d, CFG + 82, "N12345", 8)     ' tail_no
        d(CFG + 92) = 8 : d(CFG + 93) = 49    ' oilt_lo 40, oilt_hi 245
        d(CFG + 94) = 25 : d(CFG + 95) = 95   ' oilp_lo, oilp_hi
        PutW(d, CFG + 106, 3)       ' rectime 6
        PutW(d, CFG + 108, 280)     ' rpm_hi 2800
        PutW(d, CFG + 112, 270)     ' rpm_lim 2700
        d(CFG + 120) = 1            ' fuel sensor type: resistive (the program refuses Auto)
        d(CFG + 121) = 2            ' fuel sensor points: 2 (the fewest the program offers)
        d(CFG + 118) = 165 : d(CFG + 119) = 12 ' hi_tit 1650, hi_cld 60
        PutText(d, CFG + 154, "EXPERIMENTAL", 20) ' aircraft_type
        PutW(d, CFG + 208, 70)      ' cdt_lim 350
        Return d
    End Function

    Private Function Limit(ByVal ParamArray points() As Integer) As Byte()
        Dim b(12) As Byte
        b(0) = CByte(points.Length)
        For i As Integer = 0 To points.Length - 1
            PutW(b, i * 2 + 1, points(i))
        Next
        Return b
    End Function

    ''' <summary>
    ''' A 17-byte display record: data index, limit index, dp_loc, six colours, 8 unit chars.
    ''' Colours: C0 clear, C1 green, C2 yellow, C3 red, C4 white.
    ''' </summary>
    Private Function Display(ByVal dataIdx As Integer, ByVal limitIdx As Integer, ByVal dp As Integer, ByVal colors As String, ByVal units As String) As Byte()
        Dim b(16) As Byte
        b(0) = CByte(dataIdx) : b(1) = CByte(limitIdx) : b(2) = CByte(dp)
        For i As Integer = 0 To 5
            b(3 + i) = CByte(&HC0 + Val(colors(i)))
        Next
        PutText(b, 9, units, 8)
        Return b
    End Function

    ''' <summary>
    ''' The gauge store: labels (group 5), limits (1 and 2), display records by position (3 and 6)
    ''' and the 40-byte display table (0A). Seeds follow the program's piston defaults.
    ''' </summary>
    Private Function InitialStore() As Dictionary(Of String, Byte())
        Dim s As New Dictionary(Of String, Byte())
        Dim labels() As String = {"AMPS", "VOLTS", "CDT", "CHT", "CLD", "DIF", "EGT", "FUEL-FLW", "FUEL-P", "HCHT",
            "HP", "IAT", "LEFT", "RIGHT", "MAP", "OAT", "OIL-T", "OIL-P", "FUEL REM", "RPM",
            "TIT", "FUEL USD", "ENDURNCE", "MPG", "FUEL REQ", "FUEL RES", "Spare1", "Spare2"}
        Dim limits()() As Byte = {Limit(0, 100, 100), Limit(240, 240, 260, 300, 300), Limit(100, 300, 350),
            Limit(250, 425, 450, 500), Limit(0, 60, 100), Limit(0, 500, 700), Limit(850, 1550, 1650, 1700),
            Limit(0, 10, 250), Limit(0, 5, 80, 100), Limit(250, 450, 475, 500), Limit(0, 199), Limit(100, 300, 350),
            Limit(0, 50, 375), Limit(0, 50, 375), Limit(150, 320, 350), Limit(-50, 27, 32, 100),
            Limit(100, 100, 230, 250), Limit(0, 10, 30, 80, 100, 100), Limit(0, 100, 750), Limit(2000, 2700, 2700),
            Limit(850, 1550, 1650, 1700), Limit(0, 1000), Limit(0, 8, 150), Limit(0, 1000), Limit(0, 1000),
            Limit(0, 100, 1000), Limit(0, 100), Limit(0, 100)}
        Dim gauges()() As Byte = {Display(0, 0, 24, "130004", "AMP"), Display(1, 1, 1, "321304", "VDC"),
            Display(2, 2, 0, "130004", "DEG"), Display(3, 3, 0, "123004", "DEG"), Display(9, 4, 0, "130004", "DEG/MIN"),
            Display(10, 5, 0, "130004", "DEG"), Display(11, 6, 0, "123004", "DEG"), Display(17, 7, 1, "310004", "GPH"),
            Display(18, 8, 1, "313004", "PSI"), Display(19, 9, 0, "123004", "DEG"), Display(20, 10, 0, "100004", "% HP"),
            Display(21, 11, 0, "130004", "DEG"), Display(22, 12, 1, "310004", "GAL"), Display(23, 13, 1, "310004", "GAL"),
            Display(24, 14, 1, "130004", "in Hg"), Display(25, 15, 128, "111004", "DEG"), Display(26, 16, 0, "213004", "DEG"),
            Display(27, 17, 0, "321234", "PSI"), Display(28, 18, 1, "310004", "GAL"), Display(29, 19, 0, "130004", ""),
            Display(30, 20, 0, "123004", "DEG"), Display(31, 21, 1, "100004", "GAL"), Display(32, 22, 1, "310004", "MIN"),
            Display(33, 23, 1, "100004", "MPG"), Display(34, 24, 1, "100004", "GAL"), Display(35, 25, 1, "310004", "GAL"),
            Display(255, 255, 1, "310004", ""), Display(255, 255, 1, "310004", "")}
        ' Display positions 0-13 show these gauges (the program's default piston layout); 14-27 the rest.
        Dim order As New List(Of Integer)({16, 17, 8, 1, 0, 15, 7, 12, 13, 19, 14, 10, 6, 3})
        For g As Integer = 0 To 27
            If Not order.Contains(g) Then order.Add(g)
        Next
        Dim table(39) As Byte
        For i As Integer = 0 To 39
            table(i) = CByte(i)
        Next
        s("0A") = table
        For i As Integer = 0 To 27
            Dim lbl(7) As Byte
            PutText(lbl, 0, labels(i), 8)
            s("5" & Chr(65 + i)) = lbl
            s(If(i < 14, "1", "2") & Chr(65 + i Mod 14)) = limits(i)
            s(If(i < 14, "3", "6") & Chr(65 + i Mod 14)) = gauges(order(i))
        Next
        Return s
    End Function
End Module
