''' <summary>
''' Reads two 16-bit fuel values, remaining fuel and trip total, from a raw byte buffer. The
''' constructor settles this object's offset before both reads, and a value whose bytes cannot be
''' read becomes 0.
''' </summary>
Public Class FuelData
    Public Const FUEL_DATA_SIZE As Short = 4

    Public FUEL_DATA_OFFSET As Short = 180

    Public fuel_rem, trip_ttl As Short

    Enum FuelArgs As Integer
        remaining = 0
        total
        MAX_IDX
    End Enum

    Private Function GetValue(ByRef Data() As Byte, ByVal Index As Integer) As Short
        ' Each value takes two bytes: with offset 180, remaining reads bytes 180 and 181, and
        ' total reads 182 and 183.
        Dim i As Integer = (Index * 2) + FUEL_DATA_OFFSET
        Try
            Return Get16(Data(i), Data(i + 1))
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Sub New(ByVal Data() As Byte)
        If (Data.Length = 210) Then FUEL_DATA_OFFSET = 210
        fuel_rem = GetValue(Data, 0)
        trip_ttl = GetValue(Data, 1)
    End Sub

    Public Overrides Function ToString() As String
        Dim str As String = ""
        str &= "fuel_rem =  " & CType(fuel_rem, Integer) & "|"
        str &= "trip_ttl =  " & CType(trip_ttl, Integer)
        Return str
    End Function
End Class
