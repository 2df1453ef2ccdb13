Imports System.IO
Imports System.Xml.Serialization
Imports EzConfig
Imports EzConfig.Globals

' These go through the program's global EDM object without a device. A configuration is loaded
' the way the program loads one offline (EDM.ReadNVFile), then adjusted through EDM.Cfg, and the
' gauges are reset through EDM.LoadDefaults.
Public Class EDMRulesTests

    Private Shared Sub UseConfig(ByVal turbine As Boolean)
        Dim path As String = IO.Path.GetTempFileName()
        Using w As New StreamWriter(path)
            Dim xs As New XmlSerializer(GetType(CfgData))
            xs.Serialize(w, New CfgData())
        End Using
        Assert.True(EDM.ReadNVFile(path))
        File.Delete(path)
        EDM.Cfg.cfg10 = 0
        EDM.Cfg.Turbine_EDM = turbine
        Assert.True(EDM.LoadDefaults())
    End Sub

    <Fact>
    Public Sub SetHighLimitStoresTheLimitInGaugeAndConfiguration()
        UseConfig(False)
        Dim l As LimitData = EDM.Limits(MFD_MAP_IDX.OIL_MAP_IDX)
        Assert.True(EDM.SetHighLimit(MFD_MAP_IDX.OIL_MAP_IDX, 120, False))
        Assert.Equal(120, EDM.Cfg.oilt_hi)
        Assert.Equal(120S, l(l.RangeCnt - 1))
    End Sub

    <Fact>
    Public Sub OnlyNonPrimaryRefusesHighAndLowAlike()
        UseConfig(False)
        Dim l As LimitData = EDM.Limits(MFD_MAP_IDX.OIL_MAP_IDX)
        Dim before As String = l.ToString()
        Assert.False(EDM.SetLowLimit(MFD_MAP_IDX.OIL_MAP_IDX, 5, True))
        Assert.False(EDM.SetHighLimit(MFD_MAP_IDX.OIL_MAP_IDX, 120, True))
        Assert.Equal(before, l.ToString())
        Assert.Equal(0, EDM.Cfg.oilt_hi)
    End Sub

    <Fact>
    Public Sub MainTankSizeSetsTheLevelGaugeScales()
        UseConfig(False)
        Dim lft As LimitData = EDM.Limits(MFD_MAP_IDX.LTL_MAP_IDX)
        Dim rht As LimitData = EDM.Limits(MFD_MAP_IDX.RTL_MAP_IDX)
        EDM.Cfg.LVLL_Enable = True
        EDM.Cfg.LVLR_Enable = True
        EDM.MainTankSize = 60           ' two main tanks share it: 30.0 gallons each
        Assert.Equal(300S, lft(lft.RangeCnt - 1))
        Assert.Equal(300S, rht(rht.RangeCnt - 1))
        EDM.Cfg.LVLL_Aux_Enable = True
        EDM.AuxTankSize = 4             ' with an aux tank the gauges show main and aux
        Assert.Equal(600S, lft(lft.RangeCnt - 1))
        Assert.Equal(40S, rht(rht.RangeCnt - 1))
    End Sub

    <Fact>
    Public Sub TurbineDefaultsLoadOnATurbineConfiguration()
        UseConfig(True)
        For idx As Integer = 0 To EDM9xx.GaugeMax - 1
            Assert.Equal(GetLabel(idx), EDM.Gauges(idx).Label)
            Assert.Equal(CByte(idx), EDM.Gauges(idx).DispCfg.limit_idx)
        Next
        Assert.Equal(CByte(TURB_DATA.TORQUE_IDX), EDM.GaugeMap(0))
        ' Every gauge the turbine rules give a low alarm takes one.
        For idx As Byte = 0 To EDM9xx.GaugeMax - 1
            If LowLimitRequired(idx) Then Assert.True(EDM.SetLowLimit(idx, EDM.GetLowLimit(idx), False), TURB_LBL(idx))
        Next
        ' Switching the engine temperatures to Fahrenheit converts the ITT markings: 870 C becomes 1600 F.
        EDM.Cfg.EGT_Is_F = False
        Assert.True(EDM.LoadDefaults())
        Using New FuelTests.Answerer()
            EDM.EGT_in_F = True
        End Using
        Assert.Equal(1600S, EDM.Limits(TURB_DATA.ITT_IDX)(3))
    End Sub

End Class
