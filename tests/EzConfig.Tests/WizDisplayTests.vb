Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Xml.Serialization
Imports Xunit
Imports Glb = EzConfig.Globals

' The display page as the program hosts it: in a Wizard's Controls, loaded by LoadGaugeData from an
' EDM holding its default gauges. The EDM has no device: its configuration is a fresh one opened
' from a file, as an offline configuration is.
Public Class WizDisplayTests

    Private Class Host
        Implements IDisposable
        ''' <summary>
        ''' The Wizard and page are created with the Host, and each test's Using disposes the Host,
        ''' which closes the Wizard.
        ''' </summary>
        Public ReadOnly Wiz As New Global.EzConfig.Wizard()
        Public ReadOnly Page As New Global.EzConfig.WizDisplay()

        Public Sub New()
            ' The same temp file name is used by every Host and is overwritten each time.
            Dim fname As String = Path.Combine(Path.GetTempPath(), "wizdisplay-test.cfg")
            Using w As New StreamWriter(fname)
                ' Serializing a new CfgData gives ReadNVFile a configuration file to open, in
                ' place of one read from a device.
                Dim ser As New XmlSerializer(GetType(Global.EzConfig.CfgData))
                ser.Serialize(w, New Global.EzConfig.CfgData())
            End Using
            ' The read must succeed before Cfg is touched, because the enables below are set on
            ' the configuration it loaded.
            Assert.True(Glb.EDM.ReadNVFile(fname))
            ' These enables are set before LoadDefaults; later tests read gauge 1 as oil pressure
            ' and limit entries 9 and 10 as the RPM and MAP gauges.
            Glb.EDM.Cfg.OilP_Enable = True
            Glb.EDM.Cfg.RPM_Enable = True
            Glb.EDM.Cfg.MAP_Enable = True
            Assert.True(Glb.EDM.LoadDefaults())
            Wiz.ClientSize = New System.Drawing.Size(600, 400)
            Wiz.Controls.Add(Page)
            ' The Wizard is shown before LoadGaugeData runs, and DoEvents then drains pending
            ' window messages, so the gauges are laid out before any test looks at them.
            Wiz.Show()
            Page.LoadGaugeData()
            Application.DoEvents()
        End Sub

        ''' <summary>A control of the page by its field name (the designer's fields are Friend).</summary>
        Public Function Ctl(ByVal name As String) As Object
            ' The designer's controls are reached as non-public properties, and the result is
            ' Object so callers bind late (h.Ctl(...).Scales(0)); an unknown name gives Nothing
            ' and GetValue then throws.
            Return GetType(Global.EzConfig.WizDisplay).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Page, Nothing)
        End Function

        Public Sub DoubleClick(ByVal name As String)
            WizDisplayTests.Raise(CType(Ctl(name), Control), "OnDoubleClick")
        End Sub

        Public Sub Click(ByVal name As String)
            ' After PerformClick, DoEvents lets any messages the click handler posted run before
            ' the test asserts.
            CType(Ctl(name), Button).PerformClick()
            Application.DoEvents()
        End Sub

        Public Function InFront(ByVal name As String) As Boolean
            ' In WinForms, child index 0 is the front of the z-order, so this reports which panel
            ' is currently shown.
            Return Page.Controls.GetChildIndex(CType(Ctl(name), Control)) = 0
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Wiz.Close()
        End Sub
    End Class

    Private Shared Function Limits(ByVal disp_idx As Byte) As Short()
        ' The limit entry is the one named by the gauge's limit_idx, not by the gauge index
        ' itself.
        Dim l As Global.EzConfig.LimitData = Glb.EDM.Limits(Glb.EDM.GetGauge(disp_idx).DispCfg.limit_idx)
        ' RangeCnt points become an array of that length; with RangeCnt 0 the bound is -1, giving
        ' an empty array and no loop passes.
        Dim r(l.RangeCnt - 1) As Short
        For i As Integer = 0 To l.RangeCnt - 1
            r(i) = l(i)
        Next
        Return r
    End Function

    <Fact>
    Public Sub LoadingFillsTheArrayGaugesWithTheEDMLimits()
        Using h As New Host()
            Assert.True(h.InFront("GaugeArray"))
            ' Gauges 0 through 8 make up the array panel; RPM and MAP are checked separately.
            For i As Byte = 0 To 8
                Dim cfg As Global.EzConfig.DisplayCfgData = Glb.EDM.GetGauge(i).DispCfg
                Dim l As Short() = Limits(i)
                ' Bit 0 of dp_loc marks one decimal place: a stored 255 is shown as 25.5.
                Dim places As Double = If((cfg.dp_loc And 1) <> 0, 10, 1)
                Dim bands = h.Ctl("Gauge" & i).Scales(0).Bands
                ' N limit points bound N-1 bands, each running from point b to point b+1.
                Assert.Equal(l.Length - 1, bands.Count)
                For b As Integer = 0 To l.Length - 2
                    Assert.Equal(l(b) / places, bands(b).StartValue, 3)
                    Assert.Equal(l(b + 1) / places, bands(b).StopValue, 3)
                    Assert.Equal(Glb.ColorLookup(cfg.colors(b)), bands(b).BackColor)
                Next
            Next
            ' The RPM gauge draws its bands as annulars, one fewer than its limit points.
            Assert.Equal(Limits(9).Length - 1, h.Ctl("RPM").Scales(0).Annulars.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ABandChangedInTheZoomIsAcceptedIntoTheEDMLimits()
        Using h As New Host()
            ' Gauge 1 is oil pressure: five bands, the second and fifth held by the alarms.
            h.DoubleClick("Gauge1")
            Assert.True(h.InFront("GaugeDetail"))
            ' DisplayChanged is cleared first, so the assert after Unzoom proves the accepted
            ' change set it.
            Glb.EDM.DisplayChanged = False
            Dim wanted As Short = Limits(1)(2) + 10S
            ' Band3 edits limit point 2, the start of the third band.
            h.Ctl("Band3").Value = wanted
            ' Preview is clicked before Unzoom, and only after Unzoom is the EDM limit checked.
            h.Click("btnPreview")
            h.Click("Unzoom")
            Assert.Equal(wanted, Limits(1)(2))
            Assert.Equal(CDbl(wanted), h.Ctl("Gauge1").Scales(0).Bands(2).StartValue)
            Assert.True(Glb.EDM.DisplayChanged)
            Assert.True(h.InFront("GaugeArray"))
        End Using
    End Sub

    <Fact>
    Public Sub TheRPMZoomIsAcceptedAndItsDefaultsRestored()
        Using h As New Host()
            Dim defaults As Short() = Limits(9)
            h.DoubleClick("RPM")
            Assert.True(h.InFront("RPMZoom"))
            Glb.EDM.DisplayChanged = False
            ' Checking RPMRYG turns three points into four by adding one 50 below the second: with
            ' points 0, 2700, 2800 the result is 0, 2650, 2700, 2800.
            h.Ctl("RPMRYG").Checked = True
            h.Click("RPMUnzoom")
            Assert.Equal(New Short() {defaults(0), defaults(1) - 50S, defaults(1), defaults(2)}, Limits(9))
            ' Four points give three annulars on the array's RPM gauge.
            Assert.Equal(3, h.Ctl("RPM").Scales(0).Annulars.Count)
            Assert.True(Glb.EDM.DisplayChanged)
            h.DoubleClick("RPM")
            ' The defaults button restores the limits, the band count spinner and the zoomed
            ' RPMGauge together.
            h.Click("btnDefaultRPM")
            Assert.Equal(defaults, Limits(9))
            Assert.Equal(CDec(defaults.Length - 1), h.Ctl("RPMBandCnt").Value)
            Assert.Equal(defaults.Length - 1, h.Ctl("RPMGauge").Scales(0).Annulars.Count)
        End Using
    End Sub

    ''' <summary>The display page reached by Next from the start, on the device stand-in.</summary>
    Private Shared Function DisplayPage() As Global.EzConfig.WizDisplay
        AlarmsTests.OnPage(Glb.PageNames.DISPLAY_CFG)
        Return Glb.Pages(Glb.PageNames.DISPLAY_CFG)
    End Function

    ''' <summary>Raises a control's event as the mouse does, by its On... method (OnClick, OnDoubleClick).</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String)
        ' OnClick and OnDoubleClick are protected, so they are invoked through reflection;
        ' DoEvents then runs whatever the handler queued.
        GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AnRPMAlarmAtItsHighestRaisesTheMaximumAboveIt()
        Using line As New EdmLine(True)
            Dim page As Global.EzConfig.WizDisplay = DisplayPage()
            Raise(page.RPM, "OnDoubleClick")
            ' Setting the high alarm to its own maximum pushes RPMMax to 100 above it.
            page.RPMHiAlarm.Value = page.RPMHiAlarm.Maximum
            Assert.Equal(page.RPMHiAlarm.Maximum + 100D, page.RPMMax.Value)
            page.btnPreviewRPM.PerformClick()
            page.RPMUnzoom.PerformClick()
            Dim l As Short() = Limits(9)
            ' The alarm ends up as the next-to-last limit point and the maximum as the last.
            Assert.Equal(CShort(page.RPMHiAlarm.Maximum), l(l.Length - 2))
            Assert.Equal(CShort(page.RPMMax.Value), l(l.Length - 1))
            ' The Wizard holding the page is closed so the next test starts it again from the
            ' first page.
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheZoomsDefaultsAreWhatAcceptStores()
        Using line As New EdmLine(True)
            Dim page As Global.EzConfig.WizDisplay = DisplayPage()
            Dim defaults As Short() = Limits(1)
            Raise(page.Gauge1, "OnDoubleClick")
            ' Band2 is moved off its default so the defaults button has something to undo.
            page.Band2.Value += 10
            page.btnGaugeDefaults.PerformClick()
            page.btnPreview.PerformClick()
            page.Unzoom.PerformClick()
            Assert.Equal(defaults, Limits(1))
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AGaugePlacedOverOneReadFromTheEDMTakesItsPlace()
        Using line As New EdmLine(True), a As New FuelTests.Answerer()
            Dim page As Global.EzConfig.WizDisplay = DisplayPage()
            Dim old As String = Glb.GetLabel(Glb.EDM.GaugeMap(0))
            ' With IAT selected in the list, clicking Gauge0 places IAT in slot 0.
            page.lbGauges.SelectedItem = "IAT"
            Raise(page.Gauge0, "OnClick")
            Assert.Equal(CByte(Glb.MFD_MAP_IDX.IAT_MAP_IDX), Glb.EDM.GaugeMap(0))
            Assert.Equal("IAT", page.Gauge0.Captions(0).Text)
            ' The displaced gauge's label returns to the list, and IAT leaves it.
            Assert.Contains(old, page.lbGauges.Items.Cast(Of String)())
            Assert.DoesNotContain("IAT", page.lbGauges.Items.Cast(Of String)())
            Global.EzConfig.My.MyProject.Forms.Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DefaultGaugesInLitersConvertOnlyTheFuelGauges()
        Using line As New EdmLine(True), a As New FuelTests.Answerer()
            Dim page As Global.EzConfig.WizDisplay = DisplayPage()
            ' Limits are snapshotted as text so whole entries can be compared after the defaults
            ' are reloaded.
            Dim rpm As String = Glb.EDM.Limits(Glb.MFD_MAP_IDX.RPM_MAP_IDX).ToString()
            Dim cht As String = Glb.EDM.Limits(Glb.MFD_MAP_IDX.CHT_MAP_IDX).ToString()
            Dim w As Global.EzConfig.Wizard = Global.EzConfig.My.MyProject.Forms.Wizard
            ' Next is clicked until the fuel page, where the units are changed.
            Do While Glb.PageIndex < Glb.PageNames.FUEL_CFG
                w.btnNext.PerformClick()
            Loop
            CType(Glb.Pages(Glb.PageNames.FUEL_CFG), Global.EzConfig.WizFuel).cboUnits.SelectedIndex = 2     ' liters
            ' The fuel-flow limits are read only after the unit change, so the comparison below is
            ' against the liters values.
            Dim flow As String = Glb.EDM.Limits(Glb.MFD_MAP_IDX.FF_MAP_IDX).ToString()
            Do While Glb.PageIndex > Glb.PageNames.DISPLAY_CFG
                w.btnPrev.PerformClick()
            Loop
            ' Reloading the defaults must leave the RPM and CHT limits as they were and must not
            ' convert fuel flow a second time.
            page.btnDefaults.PerformClick()
            Assert.Equal(rpm, Glb.EDM.Limits(Glb.MFD_MAP_IDX.RPM_MAP_IDX).ToString())
            Assert.Equal(cht, Glb.EDM.Limits(Glb.MFD_MAP_IDX.CHT_MAP_IDX).ToString())
            Assert.Equal(flow, Glb.EDM.Limits(Glb.MFD_MAP_IDX.FF_MAP_IDX).ToString())
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheMAPDefaultsButtonRestoresTheDefaults()
        Using h As New Host()
            Dim defaults As Short() = Limits(10)
            h.DoubleClick("MAP")
            ' MAP limits are stored in tenths, so a shown value 2 below the default stores 20
            ' less: 300 is shown as 30.0, and 28.0 is stored as 280.
            h.Ctl("MAPBand2").Value = defaults(1) / 10 - 2
            h.Click("btnPreviewMAP")
            h.Click("MapUnzoom")
            Assert.Equal(CShort(defaults(1) - 20), Limits(10)(1))
            h.DoubleClick("MAP")
            Assert.True(h.InFront("MAPZoom"))
            h.Click("btnMAPDefaults")
            Assert.Equal(defaults, Limits(10))
            ' The spinner and the zoomed gauge's second annular must both show the restored point
            ' in tenths.
            Assert.Equal(defaults(1) / 10, h.Ctl("MAPBand2").Value, 3)
            Assert.Equal(defaults(1) / 10, h.Ctl("MapGauge").Scales(0).Annulars(1).StartValue, 3)
            ' A maximum emptied by the user is left without an error.
            Dim mapMax As Control = CType(h.Ctl("MapMax"), Control)
            ' The maximum's text is set through its single inner TextBox, and the test passes if
            ' LostFocus raises no exception.
            mapMax.Controls.OfType(Of TextBox)().Single().Text = ""
            Raise(mapMax, "OnLostFocus")
        End Using
    End Sub
End Class
