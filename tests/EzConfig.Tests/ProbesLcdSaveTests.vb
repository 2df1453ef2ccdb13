Imports System.Globalization
Imports Xunit
Imports Glb = EzConfig.Globals
Imports PN = EzConfig.Globals.PageNames

' The probes and options pages (WizProbes, ExpertCfg in expert mode), the EDM930 options page
' (WizLCDCcfg) and the save page's clock (WizSave) as the Wizard hosts them, against the device
' stand-in (EdmLine, a piston EDM900), reached as WizardTests reaches them.
Public Class ProbesLcdSaveTests

    ''' <summary>
    ''' Connected as a user connects, not as an automatic load: under a test runner's arguments a
    ''' DebugLevel with bit 128 (a shared user setting) would set AutoLoad, which drops LCD_Cfg.
    ''' </summary>
    Private Shared Function Connected() As Global.EzConfig.Wizard
        Global.EzConfig.My.MySettings.Default.DebugLevel = 0
        Glb.AutoLoad = False
        Return WizardTests.Connected()
    End Function

    Private Shared Sub NextTo(ByVal w As Global.EzConfig.Wizard, ByVal idx As Integer)
        Do While Glb.PageIndex < idx
            Dim before As Integer = Glb.PageIndex
            w.btnNext.PerformClick()
            Assert.NotEqual(before, Glb.PageIndex)
        Loop
    End Sub

    ''' <summary>Finish on the save page, then a fresh Open reads back what the device holds.</summary>
    Private Shared Sub FinishAndReopen(ByVal w As Global.EzConfig.Wizard)
        NextTo(w, PN.FINISH_UP)
        w.btnFinish.PerformClick()
        Assert.Equal("Configuration saved to the EDM", w.StatusBar1.Text)
        w.Close()
        Assert.True(Glb.EDM.Open("COM1", 19200), Glb.EDM.Status)
    End Sub

    <Fact>
    Public Sub ExpertModeProbeChangeReachesTheDevice()
        Using line As New EdmLine(True)
            Dim w As Global.EzConfig.Wizard = Connected()
            w.mnuExpert.PerformClick()
            Dim page As Global.EzConfig.ExpertCfg = Glb.Pages(PN.PROBE_CFG)
            Assert.True(page.Visible)
            Dim wanted As Boolean = Not page.cbTIT1.Checked
            page.cbTIT1.Checked = wanted
            FinishAndReopen(w)
            Assert.Equal(wanted, Glb.EDM.Cfg.TIT1_Enable)
        End Using
    End Sub

    <Fact>
    Public Sub OnAPrimaryEdmN2LocksOnlyWhenNpIsPrimary()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            Glb.EDM.Cfg.cfg7 = Glb.EDM.Cfg.cfg7 Or Global.EzConfig.CfgData.Cfg7Bits.PRIMARY_INSTRUMENT
            Glb.EDM.Cfg.Np_Enable = True
            Glb.EDM.Cfg.Np_Primary = False
            w.mnuExpert.PerformClick()
            Dim page As Global.EzConfig.ExpertCfg = Glb.Pages(PN.PROBE_CFG)
            Assert.True(page.cbN2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub UncheckingTheLoadedFuelPressureSensorTurnsFuelPressureOff()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            w.mnuExpert.PerformClick()
            Dim page As Global.EzConfig.ExpertCfg = Glb.Pages(PN.PROBE_CFG)
            Assert.True(Glb.EDM.Cfg.FuelP_Enable)
            Assert.True(page.cbFP1.Checked)
            page.cbFP1.Checked = False
            Assert.False(page.cbFP1.Checked)
            Assert.False(Glb.EDM.Cfg.FuelP_Enable)
            ' The pressure limits are kept in the steps they are read in while fuel pressure is off.
            Dim fpHigh As Integer = Glb.EDM.Cfg.fp_hi
            FinishAndReopen(w)
            Assert.Equal(fpHigh, Glb.EDM.Cfg.fp_hi)
        End Using
    End Sub

    <Fact>
    Public Sub PickingCelsiusClearsEgtInF()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            Dim probes As Global.EzConfig.WizProbes = Glb.Pages(PN.PROBE_CFG)
            Assert.True(Glb.EDM.Cfg.EGT_Is_F)
            probes.rbEngTempInC.Checked = True
            Assert.False(Glb.EDM.Cfg.EGT_Is_F)
        End Using
    End Sub

    <Fact>
    Public Sub AnEdm930OptionReachesTheDevice()
        Using line As New EdmLine(True)
            Dim w As Global.EzConfig.Wizard = Connected()
            Glb.EDM.Cfg.cfg3 = Glb.EDM.Cfg.cfg3 Or Global.EzConfig.CfgData.Cfg3Bits.LCD_Enable
            ' The defaults Open loads for a unit that holds the bit: an EDM930's endurance scale.
            Assert.True(Glb.EDM.LoadDefaults())
            NextTo(w, PN.LCD_CFG)
            Assert.Equal(CInt(PN.LCD_CFG), Glb.PageIndex)
            Dim lcd As Global.EzConfig.WizLCDCcfg = Glb.Pages(PN.LCD_CFG)
            Assert.Equal(Glb.EDM.Cfg.ShowStats, lcd.cbStats.Checked)
            lcd.cbStats.Checked = Not lcd.cbStats.Checked
            Dim wanted As Boolean = lcd.cbStats.Checked
            FinishAndReopen(w)
            Assert.Equal("EDM930", Glb.EDM.ModelName)
            Assert.StartsWith("790000-C", Glb.EDM.PartNumber)
            Assert.Equal(wanted, Glb.EDM.Cfg.ShowStats)
        End Using
    End Sub

    <Fact>
    Public Sub AnEdm900SkipsTheEdm930OptionsBothWays()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            NextTo(w, PN.LCD_CFG)
            Assert.Equal(CInt(PN.FINISH_UP), Glb.PageIndex)
            w.btnPrev.PerformClick()
            Assert.Equal(CInt(PN.FUEL_CFG), Glb.PageIndex)
        End Using
    End Sub

    Private Shared Sub Wait(ByVal ms As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do While DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub FinishSetsTheEdmClockToThePickersTime()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            NextTo(w, PN.FINISH_UP)
            Dim save As Global.EzConfig.WizSave = Glb.Pages(PN.FINISH_UP)
            save.cbSetClock.Checked = True
            Wait(1200)
            ' A time six hours from the clock, typed into the box; Tab (here Finish) leaves it.
            Dim typed As DateTime = DateTime.Today.AddHours((DateTime.Now.Hour + 6) Mod 24).AddMinutes(30)
            Dim box As Control = save.TimePicker1.Controls(0)
            box.Focus()
            box.Text = typed.ToString("HH:mm")
            w.btnFinish.Focus()
            Dim left As DateTime = DateTime.Now
            Wait(1500)
            Assert.Equal(typed.ToString("HH:mm"), save.TimePicker1.Text)
            w.btnFinish.PerformClick()
            Assert.Equal("Configuration saved to the EDM", w.StatusBar1.Text)
            ' The clock runs on from the typed time while the configuration is saved.
            Dim clock As DateTime = DateTime.ParseExact(line.State("clock", "?"), "MMddyyHHmmss", CultureInfo.InvariantCulture)
            Assert.InRange(clock, typed.AddSeconds(1), typed.Add(DateTime.Now - left).AddSeconds(1))
        End Using
    End Sub

    <Fact>
    Public Sub FinishLeavesTheClockWhenSetClockIsOff()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            NextTo(w, PN.FINISH_UP)
            Dim save As Global.EzConfig.WizSave = Glb.Pages(PN.FINISH_UP)
            save.cbSetClock.Checked = False
            Assert.False(save.TimePicker1.Enabled)
            w.btnFinish.PerformClick()
            Assert.Equal("Configuration saved to the EDM", w.StatusBar1.Text)
            Assert.Equal("", line.State("clock", "?"))
        End Using
    End Sub

    <Fact>
    Public Sub GmtForcesThe24HourClock()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            NextTo(w, PN.FINISH_UP)
            Dim save As Global.EzConfig.WizSave = Glb.Pages(PN.FINISH_UP)
            save.cbSetClock.Checked = True
            save.rbLocalTime.Checked = True
            save.rb12Hour.Checked = True
            Assert.True(save.TimePicker1.TwelveHourClock)
            save.rbGMT.Checked = True
            Assert.True(save.rb24Hour.Checked)
            Assert.False(save.TimePicker1.TwelveHourClock)
            Assert.False(save.rb12Hour.Visible)
            save.rbLocalTime.Checked = True
        End Using
    End Sub
End Class
