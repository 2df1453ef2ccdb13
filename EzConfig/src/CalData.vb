' Decodes a calibration block of bytes into named 16-bit fields and can write a serial number back
' into that block. Each value lives at byte offset index*2 plus CAL_DATA_OFFSET, and the CalArgs
' enum gives the index. The byte-array constructor keeps a reference to the caller's array and
' fills the public fields from it. SetSN writes into that same array, and ToBytes copies the array
' out. The fields can be printed with ToString.
Option Explicit On 

<Serializable()> Public Class CalData
    ''' <summary>
    ''' This offset is added to index*2 in GetValue and PutValue, so with 0 the first word starts at
    ''' byte 0.
    ''' </summary>
    Public Const CAL_DATA_OFFSET As Short = 0
    Public Const CAL_105_DATA_SIZE As Short = 34
    Public Const CAL_106_DATA_SIZE As Short = 40
    Public Const CAL_107_DATA_SIZE As Short = 40

    ''' <summary>
    ''' The values are word indices, not byte positions: ser_num is 15, so its bytes are 30 and 31,
    ''' and version (16) takes bytes 32 and 33, the last two of a 34-byte block.
    ''' </summary>
    Public Enum CalArgs
        g0p0 = 0
        g0n0
        g0cal
        g0fs
        g1p0
        g1n0
        g1cal
        g1fs
        g2p0
        g2n0
        g2cal
        g2fs
        spare
        reft_rdg
        reft_val
        ser_num
        version
        spare1
        spare2
        spare3
        MAX_IDX

    End Enum

    Private m_Changed As Boolean = False
    ''' <summary>
    ''' This is the array passed to the constructor, not a copy, so writes made by SetSN show up in
    ''' the caller's array.
    ''' </summary>
    Private m_Data() As Byte
    Public g0p0 As Short
    Public g0n0 As Short
    Public g0cal As Short
    Public g0fs As Short
    Public g1p0 As Short
    Public g1n0 As Short
    Public g1cal As Short
    Public g1fs As Short
    Public g2p0 As Short
    Public g2n0 As Short
    Public g2cal As Short
    Public g2fs As Short
    Public spare, reft_rdg, reft_val, ser_num, version As Short
    Public DebugLevel As Integer
    ''' <summary>
    ''' Any exception while reading, such as an index past the end of a short block, gives 0 instead
    ''' of an error.
    ''' </summary>
    Private Function GetValue(ByRef Data() As Byte, ByVal Index As Integer) As Short

        Dim actual As Short
        Dim ret As Short
        actual = (Index * 2) + CAL_DATA_OFFSET

        Try
            ret = Get16(Data(actual), Data(actual + 1))
        Catch ex As Exception
            ret = 0
        End Try

        Return ret

    End Function
    ''' <summary>
    ''' Writes the high byte first. For example, &amp;H1234 at index 15 sets data(30) to &amp;H12
    ''' and data(31) to &amp;H34. Out-of-range writes are silently ignored.
    ''' </summary>
    Friend Sub PutValue(ByRef value As Short, ByRef data() As Byte, ByVal Index As Integer)
        Dim actual As Short
        actual = (Index * 2) + CAL_DATA_OFFSET
        Try
            data(actual) = ((value >> 8) And &HFF)
            data(actual + 1) = value And &HFF
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same layout as the Short overload, but only the low 16 bits of the Integer are stored.
    ''' </summary>
    Friend Sub PutValue(ByRef value As Integer, ByRef data() As Byte, ByVal Index As Integer)
        Dim actual As Short
        actual = (Index * 2) + CAL_DATA_OFFSET
        Try
            data(actual) = ((value >> 8) And &HFF)
            data(actual + 1) = value And &HFF
        Catch ex As Exception

        End Try

    End Sub
    Public Property Changed() As Boolean
        Get
            Return m_Changed
        End Get
        Set(ByVal Value As Boolean)
            m_Changed = Value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The spare indices are never read, so spare keeps its default of 0.
    ''' </summary>
    Public Sub New(ByVal Data() As Byte)

        Me.m_Data = Data
        g0p0 = GetValue(Data, CalArgs.g0p0)
        g0n0 = GetValue(Data, CalArgs.g0n0)
        g0cal = GetValue(Data, CalArgs.g0cal)
        g0fs = GetValue(Data, CalArgs.g0fs)
        g1p0 = GetValue(Data, CalArgs.g1p0)
        g1n0 = GetValue(Data, CalArgs.g1n0)
        g1cal = GetValue(Data, CalArgs.g1cal)
        g1fs = GetValue(Data, CalArgs.g1fs)
        g2p0 = GetValue(Data, CalArgs.g2p0)
        g2n0 = GetValue(Data, CalArgs.g2n0)
        g2cal = GetValue(Data, CalArgs.g2cal)
        g2fs = GetValue(Data, CalArgs.g2fs)
        reft_rdg = GetValue(Data, CalArgs.reft_rdg)
        reft_val = GetValue(Data, CalArgs.reft_val)
        ser_num = GetValue(Data, CalArgs.ser_num)
        version = GetValue(Data, CalArgs.version)
        m_Changed = False

    End Sub
    ''' <summary>
    ''' Bit 128 of DebugLevel turns on the trace. Only the byte block changes; the ser_num field
    ''' keeps its old value.
    ''' </summary>
    Public Sub SetSN(ByVal sn As Short)

        If (DebugLevel And 128) Then
            EzConfig.Globals.DbgOut("Setting serial number to " & sn)
        End If
        PutValue(sn, m_Data, CalArgs.ser_num)

    End Sub

    Public Sub ToBytes(ByRef data() As Byte)
        ' Copies the whole block, or as much of it as data can hold.
        Array.Copy(m_Data, data, Math.Min(m_Data.Length, data.Length))
    End Sub
    ''' <summary>
    ''' Gives pipe-separated name = value pairs, leaving out the spare fields.
    ''' </summary>
    Public Overloads Overrides Function ToString() As String
        Dim ret As String = ""
        ret = ret & "g0p0 =  " & g0p0 & "|"
        ret = ret & "g0n0 =  " & g0n0 & "|"
        ret = ret & "g0cal =  " & g0cal & "|"
        ret = ret & "g0fs =  " & g0fs & "|"
        ret = ret & "g1p0 =  " & g1p0 & "|"
        ret = ret & "g1n0 =  " & g1n0 & "|"
        ret = ret & "g1cal =  " & g1cal & "|"
        ret = ret & "g1fs =  " & g1fs & "|"
        ret = ret & "g2p0 =  " & g2p0 & "|"
        ret = ret & "g2n0 =  " & g2n0 & "|"
        ret = ret & "g2cal =  " & g2cal & "|"
        ret = ret & "g2fs =  " & g2fs & "|"
        ret = ret & "reft_rdg =  " & reft_rdg & "|"
        ret = ret & "reft_val =  " & reft_val & "|"
        ret = ret & "ser_num =  " & ser_num & "|"
        ret = ret & "version =  " & version
        Return ret
    End Function

End Class
