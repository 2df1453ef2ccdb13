' Stands in for the EDM instrument (engine data monitor) on the serial line.
' Usage: mono EDMDevice.exe <pty> [-key KEY]
'   <pty>     its end of the socat pair: socat pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=<pty>
'   -key KEY  the $J answer; without it the key is non-primary ("000N"). Only tests set it.
' It holds the instrument's state and computes every reply from it (see edm-protocol.md, section 2):
' what is written is read back; $ZOT drops uncommitted image and gauge-store writes. After each
' command it writes its state to EDMDevice.state in its working directory (key=value lines), so
' tests can see what the program asked of it.
Imports System.IO
Imports System.Text

Partial Module EDMDevice
    Const VERSION_STR As String = "VER 107 BLD 885 BETA 0 DSP 3 FFLW 2"
    Const FULL_VERSION As Integer = 107885
    Const IMAGE_SIZE As Integer = 468

    Dim Image As Byte() = InitialImage()
    Dim PendingImage As Byte()
    Dim Store As Dictionary(Of String, Byte()) = InitialStore()
    Dim Working As New Dictionary(Of String, Byte())(Store)
    Dim Key As String = "000N"
    Dim Mode As String = "?"
    Dim Hobbs() As Long = {360000, 180000, 90000}
    Dim KeySerial As Integer = 0
    Dim Oat As Integer = 59
    Dim Map As Integer = 299
    Dim Fuel() As Integer = {250, 240, 0, 0}
    Dim Clock As String = ""
    Dim Datalog As Integer = 1200
    Dim Amps As Integer = 7
    Dim Challenge(3) As Byte
    Dim BusyUntil As DateTime = DateTime.MinValue
    Dim LineIn, LineOut As FileStream
    Dim Rnd As New Random()

    Sub Main(ByVal args() As String)
        For i As Integer = 1 To args.Length - 2
            If args(i) = "-key" Then Key = args(i + 1)
        Next
        ' Separate read and write streams: Mono's read/write FileStream writes read bytes back on a tty.
        LineIn = New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        LineOut = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        SaveState()
        Do
            Dim cmd As String = ReadLine()
            If cmd Is Nothing Then Exit Do
            If DateTime.Now < BusyUntil Then Continue Do
            If cmd.Length > 0 Then Answer(cmd)
            SaveState()
        Loop
    End Sub

    Private Function ReadByte() As Integer
        Return LineIn.ReadByte()
    End Function

    Private Function ReadLine() As String
        Dim sb As New StringBuilder
        Do
            Dim b As Integer = ReadByte()
            If b < 0 Then Return Nothing
            If b = 13 Then Return sb.ToString()
            If b <> 10 Then sb.Append(Chr(b))
        Loop
    End Function

    Private Function ReadBytes(ByVal n As Integer) As Byte()
        Dim data(n - 1) As Byte
        For i As Integer = 0 To n - 1
            data(i) = CByte(ReadByte())
        Next
        Return data
    End Function

    Private Sub Send(ByVal data() As Byte)
        LineOut.Write(data, 0, data.Length)
        LineOut.Flush()
    End Sub

    Private Sub SendText(ByVal text As String)
        Send(Encoding.ASCII.GetBytes(text))
    End Sub

    Private Sub Answer(ByVal cmd As String)
        Select Case True
            Case cmd = "$?" : SendText(Mode)
            Case cmd = "$V" : SendText(VERSION_STR & vbCr)
            Case cmd = "$J" : SendText(If(FULL_VERSION > 107827, Key, Key.Substring(0, 3)))
            Case cmd = "$ZOT"
                PendingImage = Nothing
                Working = New Dictionary(Of String, Byte())(Store)
                BusyUntil = DateTime.Now.AddSeconds(1)
            Case cmd = "$NR" : Send(Image)
            Case cmd = "$NL"
                PendingImage = ReadBytes(IMAGE_SIZE)
                Send(PendingImage)
            Case cmd = "$NW"
                If PendingImage IsNot Nothing Then Image = PendingImage
                PendingImage = Nothing
            Case cmd = "$MR"
                Rnd.NextBytes(Challenge)
                Send(Challenge)
            Case cmd = "$MW"
                Dim r() As Byte = ReadBytes(4)
                Dim ok As Boolean = True
                For i As Integer = 0 To 3
                    If r(i) <> (Challenge(i) Xor &HFF) Then ok = False
                Next
                SendText(If(ok, "OK", "NO") & vbCr)
            Case cmd.StartsWith("$HR") : SendText(Hobbs(Val(cmd.Substring(3, 1))).ToString() & vbCr)
            Case cmd.StartsWith("$HW") : Hobbs(Val(cmd.Substring(3, 1))) = CLng(Val(cmd.Substring(4).Trim()))
            Case cmd.StartsWith("$GR") AndAlso cmd.Length >= 5
                Dim k As String = cmd.Substring(3, 2)
                If Working.ContainsKey(k) Then Send(Working(k)) Else Send(New Byte(RecordSize(k(0)) - 1) {})
            Case cmd = "$GW4A"
                Store = New Dictionary(Of String, Byte())(Working)
            Case cmd.StartsWith("$GW") AndAlso cmd.Length >= 5
                Dim k As String = cmd.Substring(3, 2)
                If RecordSize(k(0)) > 0 Then Working(k) = ReadBytes(RecordSize(k(0)))
            Case cmd = "$SR" : SendText(GetW(Image, 30).ToString("000000") & vbCr)
            Case cmd = "$sR" : SendText(KeySerial.ToString("000000") & vbCr)
            Case cmd.StartsWith("$S")
                PutW(Image, 30, CInt(Val(cmd.Substring(2))))
            Case cmd.StartsWith("$s") : KeySerial = CInt(Val(cmd.Substring(2)))
            Case cmd.StartsWith("$T") : Clock = cmd.Substring(2)
            Case cmd = "$ZAP" : Datalog = 0
            Case cmd = "$A"
                ' The present amps reading becomes the zero reference.
                PutW(Image, CFG + 28, GetW(Image, CFG + 28) + Amps)
                Amps = 0
            Case cmd = "$O?" : SendText(If(Oat < 0, "-" & (-Oat).ToString("00"), Oat.ToString().PadLeft(3)))
            Case cmd = "$O+" : StepOat(1)
            Case cmd = "$O-" : StepOat(-1)
            Case cmd = "$P?" : SendText("P? MAP " & Map.ToString().PadLeft(3) & vbCr)
            Case cmd.StartsWith("$P") AndAlso cmd.Length > 2
                Map = CInt(Val(cmd.Substring(2)))
                PutW(Image, CFG + 80, Map)
            Case cmd = "$R"
                Dim s As String = ""
                For Each f As Integer In Fuel
                    s &= f.ToString().PadLeft(4)
                Next
                SendText(If(FULL_VERSION >= 107880, s, s.Substring(0, If(FULL_VERSION < 107820, 12, 8))))
        End Select
    End Sub

    Private Function RecordSize(ByVal group As Char) As Integer
        Select Case group
            Case "0"c : Return 40
            Case "1"c, "2"c : Return 13
            Case "3"c, "6"c : Return 17
            Case "5"c : Return 8
        End Select
        Return 0
    End Function

    Private Sub StepOat(ByVal stepBy As Integer)
        Oat += stepBy
        PutW(Image, 28, GetW(Image, 28) + stepBy)
    End Sub

    Private Sub SaveState()
        Dim sb As New StringBuilder
        sb.AppendLine("serial=" & GetW(Image, 30))
        sb.AppendLine("keyserial=" & KeySerial)
        sb.AppendLine("key=" & Key)
        sb.AppendLine("mode=" & Mode)
        sb.AppendLine("hobbs=" & String.Join(",", Hobbs))
        sb.AppendLine("oat=" & Oat)
        sb.AppendLine("oatref=" & GetW(Image, 28))
        sb.AppendLine("map=" & Map)
        sb.AppendLine("fuel=" & String.Join(",", Fuel))
        sb.AppendLine("clock=" & Clock)
        sb.AppendLine("datalog=" & Datalog)
        sb.AppendLine("amps=" & Amps)
        sb.AppendLine("amps_rdg=" & GetW(Image, CFG + 28))
        File.WriteAllText("EDMDevice.state", sb.ToString())
    End Sub
End Module
