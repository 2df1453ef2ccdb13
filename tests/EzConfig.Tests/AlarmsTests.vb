Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Glb = EzConfig.Globals
Imports PN = EzConfig.Globals.PageNames

' The alarms page, the scale-change notice and the debug window as the Wizard hosts them, against
' the device stand-in on EdmLine's line.
Public Class AlarmsTests

    ''' <summary>
    ''' Connects (WizardTests.Connected) as a user does, not an automatic load (a DebugLevel with bit
    ''' 128 under a test runner's arguments would set AutoLoad), and steps on to the page at idx.
    ''' </summary>
    Friend Shared Function OnPage(ByVal idx As PN) As Global.EzConfig.Wizard
        ' Cleared before connecting because the debug flags change what pages show. The
        ' calibration tests use them to turn on the factory tools and a calibration window.
        Global.EzConfig.My.MySettings.Default.DebugLevel = 0
        Glb.AutoLoad = False
        Dim w As Global.EzConfig.Wizard = WizardTests.Connected()
        ' PageIndex is compared with the enum's numeric value. If Next steps past idx instead of
        ' landing on it, the Assert below fails rather than the loop running on.
        Do While Glb.PageIndex < idx
            w.btnNext.PerformClick()
        Loop
        Assert.Equal(CInt(idx), Glb.PageIndex)
        Return w
    End Function

    <Fact>
    Public Sub AChangedLimitIsSavedAndReachesTheDeviceAfterFinish()
        ' Both resources close at the end of the block in reverse order, so the wizard is disposed
        ' before the line it talks to.
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = OnPage(PN.ALARM_INFO)
            Dim page As Global.EzConfig.WizAlarms = Glb.Pages(PN.ALARM_INFO)
            Assert.Equal("Alarm values loaded", w.StatusBar1.Text)
            ' The device keeps the limit in tenths and the page shows it divided by 10. For
            ' example, a stored 150 shows as 15.0; after the step of 5 below it reads 20.0, and
            ' wanted becomes 200.
            Assert.Equal(Glb.EDM.GetLowLimit(Glb.MFD_MAP_IDX.REM_MAP_IDX) / 10D, page.LowRem.Value)
            page.LowRem.Value += 5
            Dim wanted As Integer = page.LowRem.Value * 10
            ' Without a resistive sensor type the fuel page will not let Next pass, and the loop
            ' below would never reach FINISH_UP.
            Glb.EDM.Cfg.fuel_sensor_type = Global.EzConfig.CfgData.FS_TYPE.RESISTIVE
            Do While Glb.PageIndex < PN.FINISH_UP
                w.btnNext.PerformClick()
            Loop
            ' Stepping past the alarms page already puts the new limit into the in-memory EDM,
            ' before Finish writes anything.
            Assert.Equal(wanted, CInt(Glb.EDM.GetLowLimit(Glb.MFD_MAP_IDX.REM_MAP_IDX)))
            ' An RPM alarm below 2000 is replaced on saving with the RPM gauge's high limit.
            Glb.EDM.Cfg.rpm_lim = 0
            ' Read before Finish, this is the value the RPM alarm of 0 should be replaced with on
            ' saving.
            Dim rpmAlarm As Integer = Glb.EDM.GetHighLimit(Glb.MFD_MAP_IDX.RPM_MAP_IDX)
            w.btnFinish.PerformClick()
            Assert.Equal("Configuration saved to the EDM", w.StatusBar1.Text)
            w.Close()
            ' The wizard is closed and the port reopened, so the asserts below read what the
            ' device itself now holds. Status gives the failure text if opening fails.
            Assert.True(Glb.EDM.Open("COM1", 19200), Glb.EDM.Status)
            Assert.Equal(wanted, Glb.EDM.Cfg.low_rem)
            Assert.Equal(rpmAlarm, Glb.EDM.Cfg.rpm_lim)
            Assert.Equal(wanted, CInt(Glb.EDM.GetLowLimit(Glb.MFD_MAP_IDX.REM_MAP_IDX)))
        End Using
    End Sub

    <Fact>
    Public Sub PagesReachedByNextShowWhatTheirLoadersShow()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = OnPage(PN.DISPLAY_CFG)
            Dim display As Global.EzConfig.WizDisplay = Glb.Pages(PN.DISPLAY_CFG)
            ' The display loader has filled gauge 0, so the placeholder for an empty gauge stays
            ' hidden.
            Assert.True(display.Gauge0.Visible)
            Assert.False(display.NoGauge0.Visible)
            w.btnNext.PerformClick()
            Dim page As Global.EzConfig.WizAlarms = Glb.Pages(PN.ALARM_INFO)
            ' With MAP enabled in the device's configuration, the alarms page reached by Next must
            ' show its MAP label and limit.
            Assert.True(Glb.EDM.Cfg.MAP_Enable)
            Assert.True(page.lblMAP.Visible)
            Assert.True(page.HiMAP.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LeavingTheAlarmsPageUntouchedKeepsTheDefaultGaugesLimits()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = OnPage(PN.ALARM_INFO)
            ' The device holds no display configuration, so these are the program's default gauges.
            Dim before As String = Glb.EDM.Limits(Glb.MFD_MAP_IDX.TIT_MAP_IDX).ToString()
            w.btnNext.PerformClick()
            ' Compared as text, so any difference the limits' ToString shows fails the test.
            Assert.Equal(before, Glb.EDM.Limits(Glb.MFD_MAP_IDX.TIT_MAP_IDX).ToString())
        End Using
    End Sub

    <Fact>
    Public Sub AnAlarmThePrimaryConfigurationLocksIsNotWritten()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = OnPage(PN.DISPLAY_CFG)
            ' Set while still on the display page, so the alarms loader sees the locked state when
            ' Next opens that page.
            Glb.EDM.Cfg.cfg7 = Glb.EDM.Cfg.cfg7 Or &H8000
            Glb.EDM.Cfg.REM_Primary = True
            Dim before As Integer = Glb.EDM.GetLowLimit(Glb.MFD_MAP_IDX.REM_MAP_IDX)
            w.btnNext.PerformClick()
            Dim page As Global.EzConfig.WizAlarms = Glb.Pages(PN.ALARM_INFO)
            page.LowRem.Value += 5
            ' The step of 5 does not stick: the page keeps the control at the device's value, so
            ' the limit is locked.
            Assert.Equal(before / 10D, page.LowRem.Value)
            w.btnNext.PerformClick()
            ' Neither the in-memory limit nor the configuration's low_rem field changes when the
            ' page is left.
            Assert.Equal(before, CInt(Glb.EDM.GetLowLimit(Glb.MFD_MAP_IDX.REM_MAP_IDX)))
            Assert.Equal(before, Glb.EDM.Cfg.low_rem)
        End Using
    End Sub

    <Fact>
    Public Sub AChangeThatMovesAGaugeScaleShowsTheScaleChangeNotice()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = OnPage(PN.DISPLAY_CFG)
            Dim page As Global.EzConfig.WizDisplay = Glb.Pages(PN.DISPLAY_CFG)
            Dim shown As New List(Of String)
            ' The notice is polled for every 50 ms. The tick runs on the UI thread whenever
            ' messages are pumped, including inside a modal dialog's loop. OpenForms is copied
            ' first because clicking OK closes the form while the list is being walked.
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In New System.Collections.ArrayList(Application.OpenForms)
                                       If TypeOf f Is Global.EzConfig.ScaleChangeInfo Then
                                           shown.Add(f.Text)
                                           ' Ticked, the notice is not shown again.
                                           CType(f, Global.EzConfig.ScaleChangeInfo).cbDoNotShow.Checked = True
                                           CType(f, Global.EzConfig.ScaleChangeInfo).OK_Button.PerformClick()
                                       End If
                                   Next
                               End Sub
            t.Start()
            Try
                ' OnDoubleClick is protected, so it is raised through reflection. Opening the
                ' gauge this way alone must not show the notice.
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page.Gauge1, New Object() {EventArgs.Empty})
                Application.DoEvents()
                Assert.Empty(shown)
                ' Two rounds of raising the maximum by 7 and previewing. The first shows the
                ' notice, and its ticked box keeps the second from showing it, so exactly one
                ' title is expected.
                For i As Integer = 1 To 2
                    page.GaugeMax.Value = page.GaugeMax.Value + 7
                    page.btnPreview.PerformClick()
                Next
            Finally
                ' Disposed in Finally so the timer stops polling even when an assert above fails.
                t.Dispose()
            End Try
            Assert.Equal(New String() {Glb.EDM.GetGauge(1).DispCfg.label & " Gauge Scale Change Information"}, shown.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ExtendedStatusShowsSavedLimitsInTheDebugWindowAndItsLogIsKept()
        Dim s As Global.EzConfig.My.MySettings = Global.EzConfig.My.MySettings.Default
        Dim logs As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Logs")
        ' The Logs folder is removed first so the single-file check below sees only this test's
        ' log. Any debug window left by an earlier test is closed.
        If Directory.Exists(logs) Then Directory.Delete(logs, True)
        If Glb.Dbg IsNot Nothing Then Glb.Dbg.Close()
        Glb.Dbg = Nothing
        Try
            s.ExtendedStatus = True
            s.DebugLog = True
            Using line As New EdmLine(True)
                Dim w As Global.EzConfig.Wizard = OnPage(PN.ALARM_INFO)
                Dim page As Global.EzConfig.WizAlarms = Glb.Pages(PN.ALARM_INFO)
                page.LowRem.Value += 5
                w.btnNext.PerformClick()
                ' Built the same way the page reports the change: the limit's label, the fixed
                ' text, then the new value.
                Dim msg As String = Glb.GetLabel(Glb.MFD_MAP_IDX.REM_MAP_IDX) & " low limit set to " & page.LowRem.Value
                Assert.Contains(msg, Glb.Dbg.Msgs.Items.Cast(Of String)())
                w.Close()
                ' Closing the wizard closes the debug window and clears Glb.Dbg.
                Assert.Null(Glb.Dbg)
                Dim files() As String = Directory.GetFiles(logs, "EzCfg_*.Log")
                Assert.Single(files)
                Assert.Contains(msg, File.ReadAllLines(files(0)))
            End Using
        Finally
            ' Restored in Finally so later tests do not open a debug window or write logs.
            s.ExtendedStatus = False
            s.DebugLog = False
            If Glb.Dbg IsNot Nothing Then Glb.Dbg.Close()
            Glb.Dbg = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub WithoutExtendedStatusNoDebugWindowOpens()
        Global.EzConfig.My.MySettings.Default.ExtendedStatus = False
        Glb.Dbg = Nothing
        ' With ExtendedStatus off, a status message must not create the debug window.
        Glb.StatusOut("FUEL REM low limit set to 15")
        Assert.Null(Glb.Dbg)
    End Sub

End Class
