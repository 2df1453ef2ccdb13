Imports System.Diagnostics
Imports System.IO
Imports Xunit
Imports Glb = EzConfig.Globals
Imports PN = EzConfig.Globals.PageNames

' The Wizard as My.Application shows it (My.Forms.Wizard), against the device stand-in that
' EDMDeviceFixture (tests of the device stand-in, stubs/EDMDevice) starts on a line in the working
' directory and stops when disposed.
Public Class WizardTests
    Implements IClassFixture(Of EDMDeviceFixture)

    Private ReadOnly Device As EDMDeviceFixture

    Public Sub New(ByVal device As EDMDeviceFixture)
        Me.Device = device
    End Sub

    Friend Shared Function ShowWizard() As Global.EzConfig.Wizard
        With Global.EzConfig.My.MySettings.Default
            .ComPort = ""
            .ExpertMode = False
            .ExitWhenDone = False
            .ResetAfterChange = False
        End With
        Dim w As Global.EzConfig.Wizard = Global.EzConfig.My.MyProject.Forms.Wizard
        w.Show()
        Application.DoEvents()
        Return w
    End Function

    ''' <summary>Welcome, then connect page, then Next connects and shows the probes page.</summary>
    Private Shared Function Connected() As Global.EzConfig.Wizard
        Dim w As Global.EzConfig.Wizard = ShowWizard()
        w.btnNext.PerformClick()
        w.btnNext.PerformClick()
        Assert.Equal(CInt(PN.PROBE_CFG), Glb.PageIndex)
        Return w
    End Function

    <Fact>
    Public Sub NextFromTheStartConnectsAndLoadsTheProbesPage()
        Dim w As Global.EzConfig.Wizard = Connected()
        Try
            Dim probes As Global.EzConfig.WizProbes = Glb.Pages(PN.PROBE_CFG)
            Assert.True(probes.Visible)
            Assert.False(Glb.EDM.Offline)
            Assert.Equal(Device.PortName, Global.EzConfig.My.MySettings.Default.ComPort)
            Assert.Equal("Probe data loaded", w.StatusBar1.Text)
            Assert.Equal(Glb.EDM.Cfg.OilP_Enable, probes.cbOilP.Checked)
        Finally
            w.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AChangeThenFinishIsReadBackFromTheDevice()
        Dim w As Global.EzConfig.Wizard = Connected()
        Dim probes As Global.EzConfig.WizProbes = Glb.Pages(PN.PROBE_CFG)
        Dim wanted As Boolean = Not probes.cbOilP.Checked
        Try
            probes.cbOilP.Checked = wanted
            Do While Glb.PageIndex < PN.FINISH_UP
                Dim before As Integer = Glb.PageIndex
                w.btnNext.PerformClick()
                Assert.NotEqual(before, Glb.PageIndex)
            Loop
            w.btnFinish.PerformClick()
            Assert.Equal("Configuration saved to the EDM", w.StatusBar1.Text)
        Finally
            w.Close()
        End Try
        Assert.True(Glb.EDM.Open(Device.PortName, 19200))
        Glb.EDM.Close()
        Assert.Equal(wanted, Glb.EDM.Cfg.OilP_Enable)
    End Sub

    <Fact>
    Public Sub ASavedConfigurationOpensAsItWasSaved()
        Dim w As Global.EzConfig.Wizard = Connected()
        Dim fname As String = Path.Combine(Path.GetTempPath(), "wizard-test.cfg")
        Try
            Dim probes As Global.EzConfig.WizProbes = Glb.Pages(PN.PROBE_CFG)
            Dim cfg As String = Glb.EDM.Cfg.ToString()
            Dim map() As Byte = CType(Glb.EDM.GaugeMap.Clone(), Byte())
            Assert.True(w.SaveConfiguration(fname))
            probes.cbOilP.Checked = Not probes.cbOilP.Checked
            Glb.EDM.SetGauge(map(0) Xor 1, 0)
            Assert.True(w.OpenConfiguration(fname))
            Assert.Equal(cfg, Glb.EDM.Cfg.ToString())
            Assert.Equal(map, Glb.EDM.GaugeMap)
            Assert.Equal(Glb.EDM.Cfg.OilP_Enable, probes.cbOilP.Checked)
        Finally
            w.Close()
            File.Delete(fname)
            File.Delete(Path.ChangeExtension(fname, "dcf"))
        End Try
    End Sub

    <Fact>
    Public Sub PrintingTheReportGivesAPageWithTheSerialNumber()
        Dim w As Global.EzConfig.Wizard = Connected()
        Dim started As DateTime = DateTime.Now.AddSeconds(-1)
        Try
            w.mnuPrint.PerformClick()
        Finally
            w.Close()
        End Try
        Dim dirs() As String = {Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        Dim pdf As String = Nothing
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
        Threading.Thread.Sleep(500)
        Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Assert.Contains("EDM Configuration Report", text)
        Assert.Contains("SN:", text)
        Assert.Contains(Glb.EDM.SerialNumber.ToString(), text)
    End Sub
End Class

Public Class WizardWithoutDeviceTests
    <Fact>
    Public Sub NextWithNoDeviceStaysOnTheConnectPage()
        Dim cwd As String = Environment.CurrentDirectory
        Dim empty As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(empty)
        Environment.CurrentDirectory = empty
        Dim w As Global.EzConfig.Wizard = WizardTests.ShowWizard()
        Try
            w.btnNext.PerformClick()
            w.btnNext.PerformClick()
            Assert.Equal(CInt(PN.CABLE_UP), Glb.PageIndex)
            Assert.Equal("EDM not found", w.StatusBar1.Text)
            Assert.True(w.btnNext.Enabled)
        Finally
            w.Close()
            Environment.CurrentDirectory = cwd
            Directory.Delete(empty)
        End Try
    End Sub
End Class
