''' <summary>
''' The program's EDM9xx talking through EDMComm.ComPort, over a socat line, to the EDM stand-in.
''' </summary>
Public Class EDMCommTests

    <Fact>
    Public Sub Open_reads_version_tail_and_gauge_records()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Assert.Equal(107885, EDM.FullVersion)
            Assert.Equal("N12345__", EDM.Cfg.tail_no)
            Assert.Equal("VOLTS", EDM.Labels(1))
            Assert.Equal("Spare2", EDM.Labels(27))
            Assert.Equal(16, EDM.GaugeMap(0))
        End Using
    End Sub

    <Fact>
    Public Sub FindEDM_finds_the_port()
        Using line As New EdmLine(True)
            Assert.Equal("COM1", EDM.FindEDM(19200))
        End Using
    End Sub

    <Fact>
    Public Sub SaveAll_is_read_back_by_a_new_Open()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            EDM.Limits(3)(3) = 480
            EDM.Cfg.hi_cht = 440
            EDM.DisplayChanged = True
            Assert.True(EDM.SaveAll(), EDM.Status)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Assert.Equal(480S, EDM.Limits(3)(3))
            Assert.Equal(440, CInt(EDM.Cfg.hi_cht))
        End Using
    End Sub

    <Fact>
    Public Sub Open_fails_when_no_device_answers()
        Using line As New EdmLine(False)
            Assert.False(EDM.Open("COM1", 19200))
            Assert.Equal("EDM not responding", EDM.Status)
        End Using
    End Sub

    <Fact>
    Public Sub Open_takes_the_key_the_device_holds()
        Using line As New EdmLine(True, "-key 002P")
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Assert.Equal(PRIMARY_VAL.READ_WRITE, PrimaryKey)
            Assert.Equal(KEY_TYPE.PRIMARY, CfgKeyType)
        End Using
    End Sub

    <Fact>
    Public Sub SetSN_sets_the_unit_serial()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Assert.True(EDM.SetSN("4321"))
            Assert.Equal("4321", line.State("serial", "4321"))
        End Using
    End Sub

    <Fact>
    Public Sub SetOATUp_steps_the_OAT_reference()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Assert.Equal(59.0, EDM.GetOAT())
            EDM.SetOATUp()
            Assert.Equal(60.0, EDM.GetOAT())
            Assert.Equal("60", line.State("oatref", "60"))
        End Using
    End Sub

    <Fact>
    Public Sub CalibrateMAP_sets_the_MAP_value()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Assert.True(EDM.CalibrateMAP(295), EDM.Status)
            Assert.Equal("295", line.State("map", "295"))
        End Using
    End Sub

    <Fact>
    Public Sub ReadFuelLevels_reads_the_four_tanks()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Assert.Equal(" 250 240   0   0", EDM.ReadFuelLevels())
        End Using
    End Sub

    <Fact>
    Public Sub EraseDatalog_erases_after_both_confirmations()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Using t As New Timer()
                AddHandler t.Tick, AddressOf AnswerYes
                t.Interval = 200
                t.Start()
                EDM.EraseDatalog()
            End Using
            Assert.Equal("0", line.State("datalog", "0"))
        End Using
    End Sub

    <Fact>
    Public Sub InitAmps_zeroes_the_amps_reading()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            EDM.InitAmps()
            Assert.Equal("0", line.State("amps", "0"))
            Assert.Equal("519", line.State("amps_rdg", "519"))
        End Using
    End Sub

    ''' <summary>
    ''' Answers an open message box with Yes, as the user would.
    ''' </summary>
    Private Sub AnswerYes(ByVal sender As Object, ByVal e As EventArgs)
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            open.Add(f)
        Next
        For Each f As Form In open
            If f.Modal Then f.DialogResult = DialogResult.Yes
        Next
    End Sub
End Class
