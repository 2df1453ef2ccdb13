''' <summary>
''' Holds a range count and six signed 16-bit range values, and converts them to and from a 13-byte
''' layout. Byte 0 is the count, and each value follows as a high byte then a low byte, starting at
''' offset 1. The byte and copy constructors fill every slot and then run Sort. Any exception in
''' them, or in Sort, resets the limits to two ranges, 0 and 100.
''' </summary>
<Serializable()> Public Class LimitData

#Region "Constants"
    Public Enum LimitArgs
        RangeCnt
    End Enum

#End Region

#Region "Attributes"
    Private m_RangeCnt As Byte
    Public Property RangeCnt() As Byte
        Get
            Return m_RangeCnt
        End Get
        Set(ByVal Value As Byte)
            m_RangeCnt = Value
        End Set
    End Property

    ''' <summary>
    ''' There are always six slots, whatever RangeCnt says, and an index outside 0–5 throws.
    ''' </summary>
    Private m_RangeData(5) As Short
    Default Public Property RangeData(ByVal idx As Integer) As Short
        Get
            Return m_RangeData(idx)
        End Get
        Set(ByVal Value As Short)
            m_RangeData(idx) = Value
        End Set
    End Property
#End Region

#Region "Constructors"

    Public Sub New(ByVal rcnt As Short, ByVal r0 As Short, ByVal r1 As Short, ByVal r2 As Short, ByVal r3 As Short, ByVal r4 As Short, ByVal r5 As Short)
        Me.RangeCnt = rcnt
        Me.RangeData(0) = r0
        Me.RangeData(1) = r1
        Me.RangeData(2) = r2
        Me.RangeData(3) = r3
        Me.RangeData(4) = r4
        Me.RangeData(5) = r5

    End Sub

    ''' <summary>
    ''' Makes one pass over the first RangeCnt values and swaps a pair only when the earlier value
    ''' exceeds the later by more than 1. For example, 50,49 is left alone and 50,40 becomes 40,50.
    ''' A count above 6 reaches index 6, throws, and resets to 0/100.
    ''' </summary>
    Public Sub Sort()
        Dim i As Integer
        Dim t As Short
        Try
            For i = 1 To RangeCnt - 1
                If Me.RangeData(i - 1) - 1 > Me.RangeData(i) Then
                    t = Me.RangeData(i)
                    Me.RangeData(i) = Me.RangeData(i - 1)
                    Me.RangeData(i - 1) = t
                End If
            Next i
        Catch ex As Exception
            RangeCnt = 2
            Me.RangeData(0) = 0
            Me.RangeData(1) = 100
        End Try
    End Sub

    Public Sub New(ByVal Data() As Byte)
        Dim i As Integer
        Try
            ' Data needs at least 13 bytes; a shorter array throws and falls back to the default.
            RangeCnt = CByte(Data(CByte(LimitArgs.RangeCnt)))
            For i = 0 To 5
                RangeData(i) = Get16(Data((i * 2) + 1), Data((i * 2) + 2))
            Next i
            Sort()
        Catch ex As Exception
            RangeCnt = 2
            Me.RangeData(0) = 0
            Me.RangeData(1) = 100
        End Try
    End Sub

    ''' <summary>
    ''' Copies all six slots, not just the first RangeCnt, then sorts them.
    ''' </summary>
    Public Sub New(ByVal from As LimitData)
        Dim i As Integer
        Try
            Me.RangeCnt = from.RangeCnt
            For i = 0 To 5
                Me.RangeData(i) = from.RangeData(i)
            Next i
            Sort()
        Catch ex As Exception
            RangeCnt = 2
            Me.RangeData(0) = 0
            Me.RangeData(1) = 100
        End Try
    End Sub
#End Region

#Region "Public Methods"
    Public Function ToBytes() As Byte()
        Dim data(12) As Byte
        Dim hi, lo, i As Integer
        Try
            data(CByte(LimitArgs.RangeCnt)) = CByte(RangeCnt)
            For i = 0 To 5
                hi = (CInt(RangeData(i)) >> 8) And 255      ' Reduce to 8 bits
                lo = RangeData(i) And 255
                ' The high byte is the upper 8 bits of the two's-complement value. For example,
                ' 1000 gives 3, 232 and -2 gives 255, 254.
                If hi < 0 Then hi = 255
                data((i * 2) + 1) = CByte(hi)       ' Convert to bytes
                data((i * 2) + 2) = CByte(lo)
            Next i
        Catch ex As Exception
            ' On failure the partly filled array is still returned.
            DbgOut("LimitData:ToBytes - " & ex.ToString)
        End Try
        Return data
    End Function

    Public Function Size() As Integer
        ' This is always 13, since ToBytes allocates indices 0–12.
        Return ToBytes.Length
    End Function

    Public Overrides Function ToString() As String
        Dim str As String = "Limits: "
        Dim i As Integer
        ' For example, a count of 2 with values 0 and 100 gives "Limits: 0 | 100 | ", with the
        ' separator after the last value too.
        For i = 0 To RangeCnt - 1
            str &= CStr(RangeData(i)) & " | "
        Next i
        Return str
    End Function
#End Region

End Class
