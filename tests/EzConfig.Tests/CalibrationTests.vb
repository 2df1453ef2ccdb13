Imports System.Reflection
Imports Glb = EzConfig.Globals
Imports PN = EzConfig.Globals.PageNames

' The calibration page (ExpertCal) as the Wizard hosts it in expert mode, on the device stand-in's
' line (EdmLine). The debug flags are set in My.Settings.DebugLevel, as a tester sets them.
Public Class CalibrationTests

    ''' <summary>
    ''' Expert mode from the start: Welcome, connect, then Next to the calibration page.
    ''' blind950 makes the connected EDM a model 950 before the page loads.
    ''' </summary>
    Private Shared Function CalPage(ByVal debugLevel As Integer, Optional ByVal blind950 As Boolean = False) As Global.EzConfig.ExpertCal
        ' My.Settings.Default is shared by every test in the process, so each setting the page
        ' flow depends on is set here rather than assumed.
        With Global.EzConfig.My.MySettings.Default
            .ComPort = ""
            .ExpertMode = True
            .ExitWhenDone = False
            .ResetAfterChange = False
            .DebugLevel = debugLevel
        End With
        ' This is the VB default instance. After a Close disposes it, the next access through
        ' My.Forms creates a fresh wizard, so each test starts on a new one.
        Dim w As Global.EzConfig.Wizard = Global.EzConfig.My.MyProject.Forms.Wizard
        w.Show()
        ' Lets the wizard finish showing before the first click.
        Application.DoEvents()
        w.btnNext.PerformClick()
        ' Two clicks pass Welcome and the connect step, which lands on PROBE_CFG, as the Assert
        ' checks.
        w.btnNext.PerformClick()
        Assert.Equal(CInt(PN.PROBE_CFG), Glb.PageIndex)
        ' Set after connecting but before the later pages load, so the calibration page treats the
        ' device as a model 950.
        If blind950 Then Glb.EDM.Cfg.cfg7 = Glb.EDM.Cfg.cfg7 Or Global.EzConfig.CfgData.Cfg7Bits.BLIND_ENABLE
        Do While Glb.PageIndex < PN.CAL_INFO
            w.btnNext.PerformClick()
        Loop
        Assert.Equal(CInt(PN.CAL_INFO), Glb.PageIndex)
        Return Glb.Pages(PN.CAL_INFO)
    End Function

    Private Shared Sub CloseWizard()
        Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        ' Reset so later tests start out of expert mode and without debug flags.
        Global.EzConfig.My.MySettings.Default.DebugLevel = 0
        Global.EzConfig.My.MySettings.Default.ExpertMode = False
        ' DebugLevel bit &H80 with command-line arguments (the test runner's) turns AutoLoad on.
        Glb.AutoLoad = False
    End Sub

    ''' <summary>
    ''' Answers each modal box with Yes (or OK) until disposed; a PressureCal dialog gets the MAP
    ''' baseline mapValue and its Calibrate button, once.
    ''' </summary>
    Private Shared Function Answer(Optional ByVal mapValue As Decimal = 0) As Timer
        ' The tick runs while a modal dialog pumps messages. The calibrating flag makes the
        ' PressureCal dialog get its value and click only on the first tick that finds it; later
        ' ticks skip it while it is still open. Setting DialogResult on a form shown with
        ' ShowDialog closes it. Disposing the returned timer, as the Using blocks do, stops the
        ' answers.
        Dim t As New Timer With {.Interval = 100}
        Dim calibrating As Boolean = False
        AddHandler t.Tick, Sub()
                               For Each f As Form In New System.Collections.ArrayList(Application.OpenForms)
                                   If TypeOf f Is Global.EzConfig.PressureCal Then
                                       If calibrating Then Continue For
                                       calibrating = True
                                       Dim pc As Global.EzConfig.PressureCal = f
                                       pc.MAPSetting.Value = mapValue
                                       pc.btnCalibrate.PerformClick()
                                   ElseIf f.Modal Then
                                       f.DialogResult = DialogResult.Yes
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>A click on a control as the user's click raises it (also for a hidden control).</summary>
    Private Shared Sub Click(ByVal c As Control)
        ' Button.PerformClick does nothing when the button cannot be selected, so OnClick is
        ' invoked through reflection instead.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub OatTitAndRpmAdjustmentsAreSavedToTheDevice()
        Using line As New EdmLine(True)
            Try
                Dim cal As Global.EzConfig.ExpertCal = CalPage(0)
                ' Without the factory flag and on a model other than 950, the factory panel stays
                ' hidden.
                Assert.False(cal.FactoryPanel.Visible)
                cal.OATAdjust.Value = 3
                cal.cbOrigTIT.Checked = True
                cal.TITAdjust.Value = 15
                cal.RFactor.Value = 6
                ' The fuel page refuses to be left with the 'Auto' sensor type, which a user changes there.
                Glb.EDM.Cfg.fuel_sensor_type = Global.EzConfig.CfgData.FS_TYPE.RESISTIVE
                Dim w As Global.EzConfig.Wizard = Global.EzConfig.My.MyProject.Forms.Wizard
                Do While Glb.PageIndex < PN.FINISH_UP
                    w.btnNext.PerformClick()
                Loop
                w.btnFinish.PerformClick()
                Assert.Equal("Configuration saved to the EDM", w.StatusBar1.Text)
            Finally
                ' CloseWizard runs in Finally so settings and AutoLoad are reset even when an
                ' assert fails. The wizard is then closed before the port is reopened below.
                CloseWizard()
            End Try
            Assert.True(Glb.EDM.Open("COM1", 19200), Glb.EDM.Status)
            Assert.Equal(3, CInt(Glb.EDM.Cfg.oat_adj))
            Assert.True(Glb.EDM.Cfg.Original_TIT)
            Assert.Equal(3, CInt(Glb.EDM.Cfg.orig_tit))
            Assert.Equal(6, CInt(Glb.EDM.Cfg.Cylinders_For_RPM))
        End Using
    End Sub

    <Fact>
    Public Sub AmpsZeroSavesThenZeroesTheAmpsReading()
        Using line As New EdmLine(True)
            Try
                Dim cal As Global.EzConfig.ExpertCal = CalPage(0)
                Using Answer()
                    ' Answer confirms the warning with Yes, so the zeroing goes ahead.
                    Click(cal.btnAmpsCal)
                End Using
                Assert.Equal("0", line.State("amps", "0"))
                Assert.True(Glb.EDM.IsOpen)
                ' After the zeroing, the calibration is no longer marked as changed.
                Assert.False(Glb.EDM.Cal.Changed)
            Finally
                CloseWizard()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AmpsZeroCancelledAtTheWarningSendsNothing()
        Using line As New EdmLine(True)
            Try
                Dim cal As Global.EzConfig.ExpertCal = CalPage(0)
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       For Each f As Form In New System.Collections.ArrayList(Application.OpenForms)
                                           ' Every modal box is cancelled, starting with the
                                           ' warning, so nothing is sent and the line keeps its
                                           ' reading of 7.
                                           If f.Modal Then f.DialogResult = DialogResult.Cancel
                                       Next
                                   End Sub
                t.Start()
                Click(cal.btnAmpsCal)
                t.Dispose()
                Assert.Equal("7", line.State("amps", "0"))
            Finally
                CloseWizard()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MapCalibrationThroughPressureCalSetsTheDevicesMap()
        Using line As New EdmLine(True)
            Try
                Dim cal As Global.EzConfig.ExpertCal = CalPage(0)
                ' The MAP baseline 29.5 is entered in the dialog and reaches the device in tenths
                ' as 295.
                Using Answer(29.5D)
                    cal.btnMapCal.PerformClick()
                End Using
                Assert.Equal("295", line.State("map", "295"))
                Assert.True(Glb.EDM.IsOpen)
                ' The page is enabled again once the dialog has finished.
                Assert.True(cal.Enabled)
            Finally
                CloseWizard()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FactoryToolsSetTheSerialNumberAndEraseTheDatalog()
        Using line As New EdmLine(True)
            Try
                ' The factory calibration flag makes the serial-number and datalog tools visible.
                Dim cal As Global.EzConfig.ExpertCal = CalPage(Global.EzConfig.Globals.DEBUG_FLAGS.FACTORY_CALIBRATION)
                Assert.True(cal.btnSetSN.Visible)
                Assert.Equal(Glb.EDM.SerialNumber.ToString(), cal.tbSerialNo.Text)
                cal.tbSerialNo.Text = "4321"
                Using Answer()
                    ' Both actions run inside one Answer, so each confirmation they raise is
                    ' answered with Yes.
                    cal.btnSetSN.PerformClick()
                    cal.btnEraseDatalog.PerformClick()
                End Using
                Assert.Equal("4321", line.State("serial", "4321"))
                Assert.Equal(4321, Glb.EDM.SerialNumber)
                Assert.Equal("0", line.State("datalog", "0"))
            Finally
                CloseWizard()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ASerialNumberAbove32767IsRefused()
        Using line As New EdmLine(True)
            Try
                Dim cal As Global.EzConfig.ExpertCal = CalPage(Global.EzConfig.Globals.DEBUG_FLAGS.FACTORY_CALIBRATION)
                ' 40000 is above 32767, the largest value a 16-bit signed number holds.
                cal.tbSerialNo.Text = "40000"
                Using Answer()
                    cal.btnSetSN.PerformClick()
                End Using
                ' The refused number leaves both the program's serial and the line's at 1234.
                Assert.Equal(1234, Glb.EDM.SerialNumber)
                Assert.Equal("1234", line.State("serial", "40000"))
            Finally
                CloseWizard()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ClearAllClearsTheAircraftSettingsAndTheDatalog()
        Using line As New EdmLine(True)
            Try
                Dim cal As Global.EzConfig.ExpertCal = CalPage(Global.EzConfig.Globals.DEBUG_FLAGS.FACTORY_CALIBRATION)
                Using Answer()
                    cal.btnClearAll.PerformClick()
                End Using
                Assert.Equal("0", line.State("serial", "0"))
                Assert.Equal("0", line.State("datalog", "0"))
            Finally
                CloseWizard()
            End Try
            Assert.True(Glb.EDM.Open("COM1", 19200), Glb.EDM.Status)
            ' A cleared tail number may come back padded with underscores, so they are trimmed
            ' before it is compared with the empty string.
            Assert.Equal("", Glb.EDM.Cfg.tail_no.Trim("_"c))
        End Using
    End Sub

    <Fact>
    Public Sub OatStepOnModel950StepsTheDevicesOatReference()
        Using line As New EdmLine(True)
            Try
                Dim cal As Global.EzConfig.ExpertCal = CalPage(0, True)
                Assert.True(cal.FactoryPanel.Visible)
                ' On a model 950 the panel shows without the factory flag, and the OAT reference
                ' starts at 59.
                Assert.Equal(59D, cal.OATUpDown.Value)
                ' The arrows, which raise no Click under Mono: one step each way.
                cal.OATUpDown.UpButton()
                ' One step up sends 60 and marks the calibration as changed.
                Assert.Equal("60", line.State("oatref", "60"))
                Assert.True(Glb.EDM.Cal.Changed)
                cal.OATUpDown.DownButton()
                Assert.Equal("59", line.State("oatref", "59"))
                ' A step down alone also marks the calibration as changed.
                Glb.EDM.Cal.Changed = False
                Glb.EDM.SetOATDown()
                Assert.True(Glb.EDM.Cal.Changed)
                ' With no reply to the temperature query the reading is 0, as offline.
                Glb.EDM.Close()
                Assert.Equal(0R, Glb.EDM.GetOAT())
            Finally
                CloseWizard()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OatStepOnOtherModelsIsPutBack()
        Using line As New EdmLine(True)
            Try
                Dim cal As Global.EzConfig.ExpertCal = CalPage(Global.EzConfig.Globals.DEBUG_FLAGS.FACTORY_CALIBRATION)
                ' On another model, even with the factory flag, the step up is undone on the
                ' control and on the device, leaving both at 59.
                cal.OATUpDown.UpButton()
                Assert.Equal(59D, cal.OATUpDown.Value)
                Assert.Equal("59", line.State("oatref", "60"))
            Finally
                CloseWizard()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CalDataFormShowsTheCalibrationAndLeavesWithThePage()
        Using line As New EdmLine(True)
            Dim cdf As Global.EzConfig.CalDataForm = Nothing
            Try
                ' The calibration display flag opens a CalDataForm next to the page, which is then
                ' looked up among the open forms.
                CalPage(Global.EzConfig.Globals.DEBUG_FLAGS.CALIBRATION_DISPLAY)
                For Each f As Form In Application.OpenForms
                    If TypeOf f Is Global.EzConfig.CalDataForm Then cdf = f
                Next
                Assert.NotNull(cdf)
                Assert.True(cdf.Visible)
                ' Both boxes show the raw values as four upper-case hex digits.
                Assert.Equal(Glb.EDM.Cal.g0p0.ToString("X4"), cdf.G0P0.Text)
                Assert.Equal(Glb.EDM.Cfg.map_rdg.ToString("X4"), cdf.MAP.Text)
                ' Going back from the calibration page hides the window, which stays open until
                ' the wizard closes.
                Global.EzConfig.My.MyProject.Forms.Wizard.btnPrev.PerformClick()
                Assert.False(cdf.Visible)
            Finally
                CloseWizard()
            End Try
            ' Closing the wizard closes the hidden window too, so the program can end.
            Assert.True(cdf.IsDisposed)
        End Using
    End Sub
End Class
