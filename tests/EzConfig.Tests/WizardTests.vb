Imports System.Diagnostics
Imports System.IO
Imports Xunit
Imports Glb = EzConfig.Globals
Imports PN = EzConfig.Globals.PageNames

' The Wizard as My.Application shows it (My.Forms.Wizard), against the device stand-in on the line
' that EdmLine (the device stand-in's tests) starts in a fresh current directory, where it is COM1.
Public Class WizardTests

    ''' <summary>
    ''' Every test shares the Wizard default instance from My.Forms, and its stored settings are
    ''' reset here before it is shown.
    ''' </summary>
    Friend Shared Function ShowWizard() As Global.EzConfig.Wizard
        ' A test that failed half-way leaves its Wizard open: close it, so this one starts at Welcome.
        If Global.EzConfig.My.MyProject.Forms.Wizard.Visible Then Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        With Global.EzConfig.My.MySettings.Default
            ' The port is cleared so each test's connection finds the port again rather than
            ' reusing one stored by an earlier test.
            .ComPort = ""
            .ExpertMode = False
            .ExitWhenDone = False
            .ResetAfterChange = False
        End With
        Dim w As Global.EzConfig.Wizard = Global.EzConfig.My.MyProject.Forms.Wizard
        w.Show()
        ' DoEvents lets the form finish showing before the test clicks anything.
        Application.DoEvents()
        Return w
    End Function

    ''' <summary>Welcome, then the connect page, whose Next connects and shows the probes page.</summary>
    Friend Shared Function Connected() As Global.EzConfig.Wizard
        Dim w As Global.EzConfig.Wizard = ShowWizard()
        ' The first Next leaves Welcome; the second is the connect page's Next, which connects.
        w.btnNext.PerformClick()
        w.btnNext.PerformClick()
        Assert.Equal(CInt(PN.PROBE_CFG), Glb.PageIndex)
        Return w
    End Function

    <Fact>
    Public Sub NextFromTheStartConnectsAndLoadsTheProbesPage()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            Dim probes As Global.EzConfig.WizProbes = Glb.Pages(PN.PROBE_CFG)
            Assert.True(probes.Visible)
            ' Connecting stores the port it found in the settings.
            Assert.Equal("COM1", Global.EzConfig.My.MySettings.Default.ComPort)
            Assert.Equal("Probe data loaded", w.StatusBar1.Text)
            Assert.Equal("N12345__", Glb.EDM.Cfg.tail_no)
            Assert.Equal(Glb.EDM.Cfg.OilP_Enable, probes.cbOilP.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub AChangeThenFinishIsReadBackFromTheDevice()
        Using line As New EdmLine(True)
            Dim wanted As Boolean
            Dim w As Global.EzConfig.Wizard = Connected()
            Dim probes As Global.EzConfig.WizProbes = Glb.Pages(PN.PROBE_CFG)
            ' The check is flipped so the read-back after Finish can only match if the change was
            ' written.
            wanted = Not probes.cbOilP.Checked
            probes.cbOilP.Checked = wanted
            ' The fuel page refuses to be left with the 'Auto' sensor type, which a user changes there.
            Glb.EDM.Cfg.fuel_sensor_type = Global.EzConfig.CfgData.FS_TYPE.RESISTIVE
            Do While Glb.PageIndex < PN.FINISH_UP
                Dim before As Integer = Glb.PageIndex
                w.btnNext.PerformClick()
                ' Each Next must change the page, so a page that refuses to be left fails the test
                ' instead of looping forever.
                Assert.NotEqual(before, Glb.PageIndex)
            Loop
            w.btnFinish.PerformClick()
            Assert.Equal("Configuration saved to the EDM", w.StatusBar1.Text)
            ' The Wizard is closed before the device is opened again at 19200, so Cfg below is
            ' read fresh from the device.
            w.Close()
            Assert.True(Glb.EDM.Open("COM1", 19200), Glb.EDM.Status)
            Assert.Equal(wanted, Glb.EDM.Cfg.OilP_Enable)
        End Using
    End Sub

    <Fact>
    Public Sub ASavedConfigurationOpensAsItWasSaved()
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            Dim fname As String = Path.Combine(line.Folder, "saved.cfg")
            Dim probes As Global.EzConfig.WizProbes = Glb.Pages(PN.PROBE_CFG)
            Dim cfg As String = Glb.EDM.Cfg.ToString()
            ' The map is cloned so that SetGauge below cannot alter the snapshot.
            Dim map() As Byte = CType(Glb.EDM.GaugeMap.Clone(), Byte())
            Assert.True(w.SaveConfiguration(fname))
            probes.cbOilP.Checked = Not probes.cbOilP.Checked
            Glb.EDM.Cfg.ShowStats = Not Glb.EDM.Cfg.ShowStats
            ' XOR 1 flips the low bit of slot 0's gauge, for example 4 to 5, so the map surely
            ' differs from the saved one.
            Glb.EDM.SetGauge(map(0) Xor 1, 0)
            ' Opening must undo all three changes and refresh the probes page checkbox from the
            ' loaded Cfg.
            Assert.True(w.OpenConfiguration(fname))
            Assert.Equal(cfg, Glb.EDM.Cfg.ToString())
            Assert.Equal(map, Glb.EDM.GaugeMap)
            Assert.Equal(Glb.EDM.Cfg.OilP_Enable, probes.cbOilP.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub PrintingTheReportGivesAPageWithTheSerialNumber()
        ' The start time is taken a second early, so a PDF written within the same second still
        ' counts as new.
        Dim started As DateTime = DateTime.Now.AddSeconds(-1)
        Using line As New EdmLine(True), w As Global.EzConfig.Wizard = Connected()
            w.mnuPrint.PerformClick()
        End Using
        ' The PDF is looked for in HOME/PDF and in the cups-pdf anonymous spool directory.
        Dim dirs() As String = {Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        Dim pdf As String = Nothing
        ' The folders are polled up to 60 times at 500 ms, about 30 seconds, before giving up.
        For i As Integer = 1 To 60
            For Each d As String In dirs
                If Directory.Exists(d) Then
                    For Each f As String In Directory.GetFiles(d, "*.pdf")
                        If File.GetLastWriteTime(f) >= started Then pdf = f
                    Next
                End If
            Next
            If pdf IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(pdf)
        ' After the file is found, a short pause passes before pdftotext reads it.
        Threading.Thread.Sleep(500)
        ' With "-" as output, pdftotext writes the text to standard output, which is read here.
        Dim psi As New ProcessStartInfo("pdftotext", """" & pdf & """ -")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Dim text As String = Process.Start(psi).StandardOutput.ReadToEnd()
        Assert.Contains("EDM Configuration Report", text)
        Assert.Contains("SN:", text)
        Assert.Contains(Glb.EDM.SerialNumber.ToString(), text)
    End Sub

    <Fact>
    Public Sub ExitClosesTheHelpWindowToo()
        Using line As New EdmLine(False), w As Global.EzConfig.Wizard = ShowWizard()
            w.mnuHelp.PerformClick()
            Assert.True(Glb.Help.Visible)
            w.mnuExit.PerformClick()
            ' No forms open at all means Exit closed the Help window as well as the Wizard.
            Assert.Equal(0, Application.OpenForms.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NextWithNoDeviceStaysOnTheConnectPage()
        Using line As New EdmLine(False), w As Global.EzConfig.Wizard = ShowWizard()
            ' The second Next tries to connect; with no device it stays on CABLE_UP and leaves
            ' Next enabled so the user can try again.
            w.btnNext.PerformClick()
            w.btnNext.PerformClick()
            Assert.Equal(CInt(PN.CABLE_UP), Glb.PageIndex)
            Assert.Equal("EDM not found", w.StatusBar1.Text)
            Assert.True(w.btnNext.Enabled)
        End Using
    End Sub
End Class
