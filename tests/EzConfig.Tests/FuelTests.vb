Imports Xunit
Imports Glb = EzConfig.Globals
Imports PN = EzConfig.Globals.PageNames

' The fuel page (WizFuel with TankControl and TypeNumPts) as the Wizard hosts it, reached with Next
' from the program's start against the device stand-in (EdmLine).
Public Class FuelTests

    ''' <summary>
    ''' Presses Next from the wizard's start until PageIndex reaches FUEL_CFG. If a page refuses to
    ''' advance, the NotEqual assert fails instead of letting the loop spin forever. The page object
    ''' comes from Glb.Pages.
    ''' </summary>
    Private Shared Function FuelPage() As Global.EzConfig.WizFuel
        Dim w As Global.EzConfig.Wizard = WizardTests.ShowWizard()
        Do While Glb.PageIndex < PN.FUEL_CFG
            Dim before As Integer = Glb.PageIndex
            w.btnNext.PerformClick()
            Assert.NotEqual(before, Glb.PageIndex)
        Loop
        Return Glb.Pages(PN.FUEL_CFG)
    End Function

    ' Answers every modal box that opens (Yes, or OK) and counts them, until disposed.
    Friend Class Answerer
        Implements IDisposable
        ''' <summary>
        ''' Counts every modal form the timer has answered, so a test can compare the count before
        ''' and after an action to see whether exactly one box was shown.
        ''' </summary>
        Public Boxes As Integer
        ''' <summary>
        ''' Tick is a Windows Forms timer event, so it runs on the UI thread only while messages are
        ''' pumped, which a modal box's own loop does while it is open.
        ''' </summary>
        Private ReadOnly m_Timer As New Timer With {.Interval = 50}
        Public Sub New()
            AddHandler m_Timer.Tick, Sub()
                                         ' OpenForms is copied first, so the loop does not run
                                         ' over a collection that changes as the answered boxes
                                         ' close.
                                         For Each f As Form In New System.Collections.ArrayList(Application.OpenForms)
                                             If f.Modal Then
                                                 ' Any DialogResult other than None ends a modal
                                                 ' loop, so Yes also closes a box that shows only OK.
                                                 f.DialogResult = DialogResult.Yes
                                                 Boxes += 1
                                             End If
                                         Next
                                     End Sub
            m_Timer.Start()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the timer here means boxes opened after the Using block are no longer
            ' answered.
            m_Timer.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Clicks Next on the My.Forms default Wizard instance, the same instance each test closes at
    ''' its end.
    ''' </summary>
    Private Shared Sub NextPage()
        Global.EzConfig.My.MyProject.Forms.Wizard.btnNext.PerformClick()
    End Sub

    <Fact>
    Public Sub ATankTableEnteredIsSavedWhenLeavingThePage()
        ' Each test opens the device line and an Answerer together, so boxes raised while saving
        ' or validating cannot block the test.
        Using line As New EdmLine(True), a As New Answerer()
            Dim fuel As Global.EzConfig.WizFuel = FuelPage()
            ' The device's initial state: resistive, two points.
            Assert.Equal(0, fuel.TypeNumPts1.SensorTypeIndex)
            Assert.Equal(2, fuel.TypeNumPts1.NumPts)
            fuel.LTank.TankEnabled = True
            ' Readings 100 then 300 ascend as the save requires, and only row 1 gets a quantity,
            ' while row 0 keeps the quantity the page starts with.
            fuel.LTank.Reading(0) = 100
            fuel.LTank.Reading(1) = 300
            fuel.LTank.Quantity(1) = 20
            ' Leaving the page by Next is what writes the table into Cfg, and the asserts below
            ' read it back from there.
            NextPage()
            Assert.Equal(CInt(PN.FINISH_UP), Glb.PageIndex) ' the EDM930 page is skipped on this EDM900
            Assert.True(Glb.EDM.Cfg.LVLL_Enable)
            Assert.Equal(300S, Glb.EDM.Cfg.lvl_lft(1).rdg)
            Assert.Equal(20D, Glb.EDM.Cfg.lvl_lft(1).val)
            Assert.Equal(2, Glb.EDM.Cfg.fuel_sensor_pts)
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ReadEmptyLevelTakesTheEDMsFuelReadings()
        Using line As New EdmLine(True), a As New Answerer()
            Dim fuel As Global.EzConfig.WizFuel = FuelPage()
            fuel.LTank.TankEnabled = True
            fuel.RTank.TankEnabled = True
            ' Reading needs the tanks enabled in the EDM's configuration too, as a save leaves them.
            Glb.EDM.Cfg.LVLL_Enable = True
            Glb.EDM.Cfg.LVLR_Enable = True
            ' The button sits inside TypeNumPts1, so it is found by name with a recursive search.
            Dim btn As Button = CType(fuel.TypeNumPts1.Controls.Find("ReadLvl1Btn", True)(0), Button)
            Assert.True(btn.Visible And btn.Enabled)
            ' The click reads levels from the device and stores them as row 0 of each tank: 250
            ' and 240 are the first two columns of the same reading ReadFuelLevels returns.
            btn.PerformClick()
            Assert.Equal(250D, fuel.LTank.Reading(0))
            Assert.Equal(240D, fuel.RTank.Reading(0))
            Assert.Equal(0, a.Boxes)
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ATableThatIsNotAscendingKeepsThePage()
        Using line As New EdmLine(True), a As New Answerer()
            Dim fuel As Global.EzConfig.WizFuel = FuelPage()
            fuel.LTank.TankEnabled = True
            fuel.TypeNumPts1.NumPts = 3
            fuel.LTank.Reading(0) = 100
            fuel.LTank.Reading(1) = 300
            ' A reading of 200 after 300 breaks the ascending order, so Next must show one box and
            ' stay on FUEL_CFG, and fuel_sensor_pts keeps the device's 2 instead of the 3 entered.
            fuel.LTank.Reading(2) = 200
            fuel.LTank.Quantity(1) = 10
            fuel.LTank.Quantity(2) = 20
            Dim boxes As Integer = a.Boxes
            NextPage()
            Assert.Equal(CInt(PN.FUEL_CFG), Glb.PageIndex)
            Assert.Equal(boxes + 1, a.Boxes)
            Assert.Equal(2, Glb.EDM.Cfg.fuel_sensor_pts)
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AutoSensorTypeIsRefused()
        Using line As New EdmLine(True), a As New Answerer()
            Dim fuel As Global.EzConfig.WizFuel = FuelPage()
            ' Index 4 is the auto type named by the test. Next refuses it, so the page stays and
            ' the saved type remains resistive.
            fuel.TypeNumPts1.SensorTypeIndex = 4
            NextPage()
            Assert.Equal(CInt(PN.FUEL_CFG), Glb.PageIndex)
            Assert.Equal(Global.EzConfig.CfgData.FS_TYPE.RESISTIVE, Glb.EDM.Cfg.fuel_sensor_type)
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub
    <Fact>
    Public Sub TankSizeAndKFactorReachTheConfiguration()
        Using line As New EdmLine(True), a As New Answerer()
            Dim fuel As Global.EzConfig.WizFuel = FuelPage()
            ' 75 is the main size the page shows for the device's initial configuration.
            Assert.Equal(75D, fuel.MainSize.Value)
            fuel.MainSize.Value = 60
            fuel.KF1.Value = 3000
            NextPage()
            Assert.Equal(CInt(PN.FINISH_UP), Glb.PageIndex)
            Assert.Equal(60, Glb.EDM.MainTankSize)
            Assert.Equal(3000, Glb.EDM.Cfg.kf1)
            ' Under a culture with a decimal comma the tank size still fills the last row as 60.
            Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            ' de-DE writes decimals with a comma, and the culture is restored in Finally so later
            ' tests run under the original one.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Try
                fuel.LTank.TankSize = 60
                fuel.LTank.NumPts = 3
                ' With three points the last quantity row must equal the tank size, 60.
                Assert.Equal(60D, fuel.LTank.Quantity(2))
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TankSwitchBitsKeepTheLevelAlarmsAndTheTankConfigIdIsSaved()
        ' A zeroed 468-byte image, and the same image and numbers are used again for the reread
        ' below.
        Dim image(467) As Byte
        Dim cfg As New Global.EzConfig.CfgData(image, 107, 885)
        cfg.LVLL_Alarm_Enable = True
        ' The switch bits are set after the alarm flag, and the next assert checks that setting
        ' them left the alarm flag on.
        cfg.FuelCfgBits = Global.EzConfig.CfgData.FUEL_CfgBits.LEFT_SW_HIGH
        Assert.True(cfg.LVLL_Alarm_Enable)
        Assert.Equal(CInt(Global.EzConfig.CfgData.FUEL_CfgBits.LEFT_SW_HIGH), cfg.FuelCfgBits)
        ' AutoLoad is a shared global, so it is turned on only around the assignment and reset in
        ' Finally.
        Glb.AutoLoad = True
        Try
            cfg.TankConfigID = 7
        Finally
            Glb.AutoLoad = False
        End Try
        ' ToBytes writes the configuration into the image, and a new CfgData built from those
        ' bytes must give 7 again, which shows the ID is part of the saved bytes.
        Assert.Equal(7, New Global.EzConfig.CfgData(cfg.ToBytes(image), 107, 885).TankConfigID)
    End Sub

    <Fact>
    Public Sub ChangingUnitsConvertsAndReloadsThePage()
        Using line As New EdmLine(True), a As New Answerer()
            Dim fuel As Global.EzConfig.WizFuel = FuelPage()
            ' A level table up to 75 gallons, saved by Next and shown again by Back.
            fuel.LTank.TankEnabled = True
            fuel.LTank.Reading(0) = 100
            fuel.LTank.Reading(1) = 300
            fuel.LTank.Quantity(1) = 75
            ' Next saves the table and Prev shows the page again, so the unit change below acts on
            ' saved values.
            NextPage()
            Global.EzConfig.My.MyProject.Forms.Wizard.btnPrev.PerformClick()
            Assert.Equal(CInt(PN.FUEL_CFG), Glb.PageIndex)
            Dim remaining As Global.EzConfig.LimitData = Glb.EDM.Limits(Glb.MFD_MAP_IDX.REM_MAP_IDX)
            Dim level As Global.EzConfig.LimitData = Glb.EDM.Limits(Glb.MFD_MAP_IDX.LTL_MAP_IDX)
            Dim rem_top As Short = remaining(remaining.RangeCnt - 1)
            Dim level_top As Short = level(level.RangeCnt - 1)
            fuel.cboUnits.SelectedIndex = 2     ' gallons (tenths) to liters
            Assert.Equal(2, Glb.EDM.Cfg.units_idx)
            ' 75 x 3.7854 = 283.9, which the assert accepts as 284 at zero decimal places.
            Assert.Equal(284.0, CDbl(fuel.LTank.Quantity(1)), 0)
            Assert.Equal(284D, fuel.MainSize.Value)     ' 75 gallons
            Assert.Equal("Ltrs", fuel.lblMain.Text)
            ' Each gauge top is multiplied by 0.37854 and rounded by CShort: a top of 750 gives
            ' 283.905, stored as 284.
            Assert.Equal(CShort(rem_top * 0.37854), remaining(remaining.RangeCnt - 1))
            Assert.Equal(CShort(level_top * 0.37854), level(level.RangeCnt - 1))
            Dim rem_gauge As Global.EzConfig.DisplayCfgData = Glb.EDM.Gauges(Glb.MFD_MAP_IDX.REM_MAP_IDX).DispCfg
            Assert.Equal(0, rem_gauge.dp_loc And 1)
            Assert.Equal("LTR", System.Text.Encoding.ASCII.GetString(rem_gauge.units).Trim())
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub
    <Fact>
    Public Sub ANewSensorTypeClearsTheTablesAndIsSaved()
        Using line As New EdmLine(True), a As New Answerer()
            Dim fuel As Global.EzConfig.WizFuel = FuelPage()
            fuel.LTank.TankEnabled = True
            fuel.LTank.Reading(0) = 100
            ' Setting the type on one TypeNumPts copies it to the other and clears the tank table,
            ' turning the tank off, so the reading of 100 is gone.
            fuel.TypeNumPts1.SensorTypeIndex = 1    ' capacitive
            Assert.Equal(1, fuel.TypeNumPts2.SensorTypeIndex)
            Assert.False(fuel.LTank.TankEnabled)
            Assert.Equal(0D, fuel.LTank.Reading(0))
            NextPage()
            ' Next still saves the new type after the tables are cleared.
            Assert.Equal(Global.EzConfig.CfgData.FS_TYPE.CAPACITIVE, Glb.EDM.Cfg.fuel_sensor_type)
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub
End Class
