''' <summary>
''' The program's EDM9xx talking through EDMComm.ComPort, over a socat line, to the EDM stand-in.
''' </summary>
Public Class EDMCommTests

    <Fact>
    Public Sub Open_reads_version_tail_and_gauge_records()
        ' EdmLine(True) starts socat's pty pair and the EDMDevice process on it, and disposing it
        ' closes EDM and stops both, so each test opens against a newly started device process.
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
    Public Sub Open_fails_when_no_device_answers()
        ' With no device process on the line nothing answers on COM1, so Open returns False and
        ' leaves its reason in Status.
        Using line As New EdmLine(False)
            Assert.False(EDM.Open("COM1", 19200))
            Assert.Equal("EDM not responding", EDM.Status)
        End Using
    End Sub

    <Fact>
    Public Sub Open_takes_the_key_the_device_holds()
        ' The extra argument goes onto EDMDevice's command line, and the asserts below check that
        ' Open adopts the key the device reports.
        Using line As New EdmLine(True, "-key 002P")
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            Assert.Equal(PRIMARY_VAL.READ_WRITE, PrimaryKey)
            Assert.Equal(KEY_TYPE.PRIMARY, CfgKeyType)
        End Using
    End Sub

    <Fact>
    Public Sub ReadFuelLevels_reads_the_four_tanks()
        Using line As New EdmLine(True)
            Assert.True(EDM.Open("COM1", 19200), EDM.Status)
            ' The levels come back as one string with a four-character column for each of the four
            ' tanks.
            Assert.Equal(" 250 240   0   0", EDM.ReadFuelLevels())
        End Using
    End Sub
End Class
