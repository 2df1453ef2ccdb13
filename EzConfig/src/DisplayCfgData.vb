''' <summary>
''' Holds one gauge display's settings and packs them into a 17-byte record: data index, limit
''' index, a dp_loc flag byte, six color codes and eight unit characters, each at its DspCfgArgs
''' position. An object is built from display strings, from a color array plus a unit string, or
''' straight from a record, and ToBytes writes the record back. label and display_idx stay in memory
''' only, and ToBytes drops dp_loc bits when EDM.Version is below 107.
''' </summary>
<Serializable()> Public Class DisplayCfgData
    Public Const CAL_DATA_OFFSET As Short = 1
    ''' <summary>
    ''' This is an upper bound, not a length: ToBytes declares data(16), giving 17 bytes, indices 0
    ''' to 16, which is exactly where the eight unit bytes starting at 9 end.
    ''' </summary>
    Public Const DSP_CFG_DATA_SIZE As Short = 16

    ' NOTE: In memory data may differ from that returned by toBytes and fromBytes
    Public label As String  ' Names for user selected gauges. label.Data not loaded from EDM
    Public data_idx, limit_idx, dp_loc As Byte
    Public colors(5), units(7) As Byte
    ' colors - upper 2 bits should be 11, lower 4 describes the color
    ' units are in ASCII, 0 means end of text. 8 char max length, and no padding required
    Public display_idx As Byte

    Enum DspCfgArgs
        DataIndex = 0
        LimitIdx
        DpLocation
        Colors
        ''' <summary>
        ''' Colors occupies bytes 3 to 8, so Units is 9 and its eight bytes run to 16.
        ''' </summary>
        Units = Colors + 6
    End Enum

    Public Sub New()
    End Sub

    Public Sub New(ByVal dindx As Byte, ByVal lindx As Byte, ByVal name As String, ByVal dp As Short, ByVal c0 As String, ByVal c1 As String, ByVal c2 As String, ByVal c3 As String, ByVal c4 As String, ByVal c5 As String, ByVal units_str As String)
        label = name
        data_idx = dindx
        limit_idx = lindx
        dp_loc = CType(dp, Byte)
        colors(0) = ColorNoLookup(c0)
        colors(1) = ColorNoLookup(c1)
        colors(2) = ColorNoLookup(c2)
        colors(3) = ColorNoLookup(c3)
        colors(4) = ColorNoLookup(c4)
        colors(5) = ColorNoLookup(c5)
        ' Copies at most eight characters; a shorter string leaves the remaining units bytes at 0,
        ' which ends the text, while SetUnits pads with spaces instead.
        For i As Integer = 0 To (units_str.Length - 1)
            units(i) = CType(Asc(units_str.Substring(i, 1)), Byte)
            If i = 7 Then Exit For
        Next
    End Sub

    Public Sub New(ByVal DataIdx As Byte, ByVal LimitIdx As Byte, ByVal dp As Byte, ByVal color_array() As Byte, ByVal UnitStr As String)
        data_idx = DataIdx
        limit_idx = LimitIdx
        dp_loc = dp
        Array.Copy(color_array, 0, colors, 0, 6)
        UnitStr = UnitStr.PadRight(8, " "c)  ' Insure length is 8, pad with spaces if required
        SetUnits(UnitStr)
    End Sub

    ''' <summary>
    ''' Data must hold at least 17 bytes in DspCfgArgs order; label and display_idx are left unset.
    ''' </summary>
    Public Sub New(ByVal Data() As Byte)
        data_idx = Data(DspCfgArgs.DataIndex)
        limit_idx = Data(DspCfgArgs.LimitIdx)
        dp_loc = Data(DspCfgArgs.DpLocation)
        Array.Copy(Data, DspCfgArgs.Colors, colors, 0, colors.Length)
        Array.Copy(Data, DspCfgArgs.Units, units, 0, units.Length)
    End Sub

    Public Sub SetUnits(ByVal str As String)
        str = str.PadRight(8, " "c)  ' Be sure to pad remainder with spaces, 0's could end the string!
        For i As Integer = 0 To 7
            units(i) = CType(Asc(str.Substring(i, 1)), Byte)
        Next
    End Sub

    Public Function ToBytes() As Byte()
        Dim data(DSP_CFG_DATA_SIZE) As Byte
        data(DspCfgArgs.DataIndex) = data_idx
        data(DspCfgArgs.LimitIdx) = limit_idx
        ' Before version 107 only bit 0 of dp_loc, the decimal place bit, is sent, so a dp_loc of
        ' &H39 goes out as 1.
        If EDM.Version < 107 Then
            data(DspCfgArgs.DpLocation) = CType(dp_loc And 1, Byte)
        Else
            data(DspCfgArgs.DpLocation) = dp_loc
        End If
        Array.Copy(colors, 0, data, DspCfgArgs.Colors, 6)
        Array.Copy(units, 0, data, DspCfgArgs.Units, units.Length)
        Return data
    End Function

    Public Function Size() As Integer
        Return ToBytes.Length
    End Function

    Public Overrides Function ToString() As String
        Dim str As String
        ' Labels with fewer than two visible characters fall back to the text GetLabel gives for
        ' the limit index.
        If label Is Nothing OrElse (label.Trim.Length < 2) Then
            str = GetLabel(limit_idx) & vbCr
        Else
            str = label
        End If

        str &= "Data Index =  " & data_idx & "|"
        str &= "Limit Index =  " & limit_idx & "|"
        str &= "Decimal Places =  " & (dp_loc And 1) & "|"

        str &= vbCr
        For i As Integer = 0 To 5
            str &= ColorLookup(colors(i)).ToString
        Next
        str &= vbCr
        str &= "Units = "
        For i As Integer = 0 To 7
            str &= Chr(units(i))
        Next
        Return (str)
    End Function

End Class
