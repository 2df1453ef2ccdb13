Imports System.IO.Ports
Imports System.Threading

Namespace EDMComm

    ''' <summary>
    ''' Serial link to the EDM over System.IO.Ports.SerialPort. One request is armed at a time:
    ''' SendCommand says how many reply bytes to expect (n &gt; 0: exactly n bytes, -1: a text line
    ''' ended by CR, 0: none), and the reader thread raises NewPacket once the reply is complete.
    ''' A reply of an older request is never raised. Commands go out ended by CR. The image is read
    ''' with $NR and written with $NL followed by its bytes.
    ''' </summary>
    Public Class ComPort
        Public Event NewPacket(ByVal Pkt() As Byte)
        Public Event StatusOut(ByVal msg As String)

        Private m_Port As SerialPort
        Private m_Name As String = "COM1"
        Private m_Baud As Integer = 19200
        Private m_Reader As Thread
        Private m_Running As Boolean
        Private m_Lock As New Object
        Private m_Expected As Integer
        Private m_Buf As New ArrayList
        Private m_Ui As SynchronizationContext

        Public Sub New()
            m_Ui = SynchronizationContext.Current
        End Sub

        Public Property Name() As String
            Get
                Return m_Name
            End Get
            Set(ByVal value As String)
                m_Name = value
            End Set
        End Property

        Public Property BaudRate() As Integer
            Get
                Return m_Baud
            End Get
            Set(ByVal value As Integer)
                m_Baud = value
            End Set
        End Property

        ''' <summary>
        ''' Opens the port, drops stale input and starts the reader. False on any failure.
        ''' </summary>
        Public Function Open() As Boolean
            Close()
            If SynchronizationContext.Current IsNot Nothing Then m_Ui = SynchronizationContext.Current
            Try
                m_Port = New SerialPort(m_Name, m_Baud, Parity.None, 8, StopBits.One)
                m_Port.Handshake = Handshake.None
                m_Port.ReadTimeout = 50
                m_Port.WriteTimeout = 2000
                m_Port.Open()
                m_Port.DiscardInBuffer()
                SyncLock m_Lock
                    m_Expected = 0
                    m_Buf.Clear()
                End SyncLock
                m_Running = True
                m_Reader = New Thread(AddressOf ReadLoop)
                m_Reader.IsBackground = True
                m_Reader.Start()
                Return True
            Catch ex As Exception
                RaiseEvent StatusOut("Cannot open " & m_Name & ": " & ex.Message)
                Close()
            End Try
            Return False
        End Function

        Public Sub Close()
            m_Running = False
            Try
                If m_Reader IsNot Nothing AndAlso m_Reader IsNot Thread.CurrentThread Then m_Reader.Join(1000)
            Catch
            End Try
            m_Reader = Nothing
            Try
                If m_Port IsNot Nothing Then m_Port.Close()
            Catch
            End Try
            m_Port = Nothing
        End Sub

        Public Function Ready(ByVal n As Integer) As Boolean
            Return m_Port IsNot Nothing AndAlso m_Port.IsOpen
        End Function

        ''' <summary>
        ''' Arms the reply expectation and writes the command; returns at once. flag is unused.
        ''' </summary>
        Public Function SendCommand(ByVal cmd As String, ByVal bytesExpected As Integer, ByVal flag As Boolean) As Boolean
            If Not cmd.EndsWith(vbCr) Then cmd &= vbCr
            Arm(bytesExpected)
            Return Write(System.Text.Encoding.ASCII.GetBytes(cmd), 0)
        End Function

        ''' <summary>
        ''' Raw bytes after a command; the pending reply stays armed. n is a delay in ms between bytes.
        ''' </summary>
        Public Sub SendData(ByVal data As Byte(), Optional ByVal n As Integer = 0)
            Write(data, n)
        End Sub

        Public Sub Read_NVDATA(ByVal n As Integer)
            SendCommand("$NR", n, False)
        End Sub

        ''' <summary>
        ''' Sends the image; the EDM echoes it, which arrives as one packet of data.Length bytes.
        ''' </summary>
        Public Function Write_NVDATA(ByVal data As Byte()) As Boolean
            Return SendCommand("$NL", data.Length, False) AndAlso Write(data, 0)
        End Function

        Private Sub Arm(ByVal n As Integer)
            SyncLock m_Lock
                m_Expected = n
                m_Buf.Clear()
            End SyncLock
        End Sub

        Private Function Write(ByVal data As Byte(), ByVal pace As Integer) As Boolean
            Try
                If pace <= 0 Then
                    m_Port.Write(data, 0, data.Length)
                Else
                    For i As Integer = 0 To data.Length - 1
                        m_Port.Write(data, i, 1)
                        Thread.Sleep(pace)
                    Next
                End If
                Return True
            Catch ex As Exception
                RaiseEvent StatusOut("Write to " & m_Name & " failed: " & ex.Message)
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Mono raises no DataReceived, so this thread polls with a short timeout. The packet is
        ''' raised here, inside the lock, so that a new Arm cannot be followed by an older packet;
        ''' EDM9xx's handler only stores it for its polling loop.
        ''' </summary>
        Private Sub ReadLoop()
            Dim chunk(511) As Byte
            Dim port As SerialPort = m_Port
            Do While m_Running
                Dim got As Integer = 0
                Try
                    got = port.Read(chunk, 0, chunk.Length)
                Catch ex As TimeoutException
                Catch ex As Exception
                    If m_Running Then PostStatus("Read from " & m_Name & " failed: " & ex.Message)
                    Exit Do
                End Try
                If got > 0 Then
                    SyncLock m_Lock
                        For i As Integer = 0 To got - 1
                            If m_Expected = 0 Then Exit For
                            If m_Expected = -1 AndAlso chunk(i) = 13 Then
                                Dim text As Byte() = CType(m_Buf.ToArray(GetType(Byte)), Byte())
                                m_Buf.Clear()
                                m_Expected = 0
                                RaiseEvent NewPacket(text)
                            Else
                                m_Buf.Add(chunk(i))
                                If m_Expected > 0 AndAlso m_Buf.Count = m_Expected Then
                                    Dim pkt As Byte() = CType(m_Buf.ToArray(GetType(Byte)), Byte())
                                    m_Buf.Clear()
                                    m_Expected = 0
                                    RaiseEvent NewPacket(pkt)
                                End If
                            End If
                        Next
                    End SyncLock
                End If
            Loop
        End Sub

        ''' <summary>
        ''' StatusOut reaches a form, so from the reader it goes through the UI thread's context.
        ''' </summary>
        Private Sub PostStatus(ByVal msg As String)
            If m_Ui Is Nothing Then
                RaiseEvent StatusOut(msg)
            Else
                m_Ui.Post(AddressOf RaiseStatus, msg)
            End If
        End Sub

        Private Sub RaiseStatus(ByVal msg As Object)
            RaiseEvent StatusOut(CStr(msg))
        End Sub
    End Class

End Namespace
