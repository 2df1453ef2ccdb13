Imports System.IO

''' <summary>
''' The main form. It hosts the pages in Pages() straight in its Controls, shows the one PageIndex
''' names, and runs the jobs behind Next, Back, Finish and the menu.
''' </summary>
Public Class Wizard

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Wizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WizardForm = Me
        MyPath = My.Application.Info.DirectoryPath & Path.DirectorySeparatorChar
        mnuExpert.Checked = My.Settings.ExpertMode

        Array.Clear(Pages, 0, Pages.Length)
        Pages(PageNames.WELCOME) = New WizWelcome
        Pages(PageNames.CABLE_UP) = New WizConnect
        Pages(PageNames.DISPLAY_CFG) = New WizDisplay
        Pages(PageNames.ALARM_INFO) = New WizAlarms
        Pages(PageNames.FUEL_CFG) = New WizFuel
        Pages(PageNames.LCD_CFG) = New WizLCDCcfg
        Pages(PageNames.FINISH_UP) = New WizSave
        For Each page As UserControl In Pages
            AddPage(page)
        Next
        SetExpertPages()
        ShowPage(PageNames.WELCOME)
    End Sub

    Private Sub Wizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        EDM.Close()
        ' The debug window deletes a log it still holds when it closes; keep it beside the program.
        ' The window (which has no close box) goes with the wizard, so the program can end.
        If Dbg IsNot Nothing Then
            Dbg.CloseLog(Path.Combine(MyPath, "Logs"))
            Dbg.Close()
            Dbg = Nothing
        End If
        ' So do its other windows, shown or hidden (help, the calibration data).
        For Each f As Form In New ArrayList(Application.OpenForms)
            If f IsNot Me Then f.Close()
        Next
    End Sub

    Private Sub AddPage(ByVal page As UserControl)
        If page Is Nothing Then Return
        page.Location = New Point(0, 0)
        page.Size = New Size(536, 304)
        page.Visible = False
        Controls.Add(page)
    End Sub

    ''' <summary>
    ''' Expert mode shows ExpertCfg in place of WizProbes and adds the ExpertCal page.
    ''' </summary>
    Private Sub SetExpertPages()
        For Each idx As Integer In New Integer() {PageNames.PROBE_CFG, PageNames.CAL_INFO}
            If Pages(idx) IsNot Nothing Then
                If idx = PageNames.CAL_INFO Then CType(Pages(idx), ExpertCal).HideCalDataForm()
                Controls.Remove(Pages(idx))
                Pages(idx).Dispose()
                Pages(idx) = Nothing
            End If
        Next
        If My.Settings.ExpertMode Then
            Pages(PageNames.PROBE_CFG) = New ExpertCfg
            Pages(PageNames.CAL_INFO) = New ExpertCal
        Else
            Pages(PageNames.PROBE_CFG) = New WizProbes
        End If
        AddPage(Pages(PageNames.PROBE_CFG))
        AddPage(Pages(PageNames.CAL_INFO))
    End Sub

#Region " Navigation "

    ''' <summary>
    ''' The next slot holding a page in direction dirn (+1 or -1); slots with no page are skipped,
    ''' and so is the EDM930 options page (WizLCDCcfg) for any other model.
    ''' </summary>
    Private Function StepFrom(ByVal idx As Integer, ByVal dirn As Integer) As Integer
        Dim n As Integer = idx + dirn
        Do While n > PageNames.WELCOME AndAlso n < PageNames.FINISH_UP AndAlso (Pages(n) Is Nothing OrElse _
            (n = PageNames.LCD_CFG AndAlso Not EDM.ModelName.StartsWith("EDM930")))
            n += dirn
        Loop
        Return n
    End Function

    Private Sub ShowPage(ByVal idx As Integer)
        PageIndex = idx
        ' Shown before its loader runs: a control on a hidden page reads Visible False.
        For Each page As UserControl In Pages
            If page IsNot Nothing Then page.Visible = (page Is Pages(idx))
        Next
        LoadPage(idx)
        EnableNavigation(True)
    End Sub

    ''' <summary>
    ''' Runs the loader of the page at idx, which fills it from the EDM.
    ''' </summary>
    Private Sub LoadPage(ByVal idx As Integer)
        Dim page As UserControl = Pages(idx)
        Select Case idx
            Case PageNames.PROBE_CFG
                If TypeOf page Is ExpertCfg Then
                    CType(page, ExpertCfg).LoadProbeData()
                Else
                    CType(page, WizProbes).LoadProbeData()
                End If
            Case PageNames.DISPLAY_CFG
                CType(page, WizDisplay).LoadGaugeData()
            Case PageNames.ALARM_INFO
                CType(page, WizAlarms).LoadAlarms()
            Case PageNames.CAL_INFO
                CType(page, ExpertCal).LoadCalSettings()
            Case PageNames.FUEL_CFG
                CType(page, WizFuel).LoadFuelSettings()
            Case PageNames.LCD_CFG
                CType(page, WizLCDCcfg).LoadData()
        End Select
    End Sub

    ''' <summary>
    ''' Runs the saver of the page being left. False keeps the wizard on the page: the fuel page
    ''' may refuse its values, and leaving the connect page forward needs a connected EDM.
    ''' </summary>
    Private Function LeavePage(ByVal idx As Integer, ByVal forward As Boolean) As Boolean
        Select Case idx
            Case PageNames.CABLE_UP
                If forward Then Return Connect()
            Case PageNames.ALARM_INFO
                CType(Pages(idx), WizAlarms).SaveAlarms()
            Case PageNames.CAL_INFO
                CType(Pages(idx), ExpertCal).HideCalDataForm()
            Case PageNames.FUEL_CFG
                Return CType(Pages(idx), WizFuel).SaveFuelSettings()
        End Select
        Return True
    End Function

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If PageIndex >= PageNames.FINISH_UP Then Return
        If LeavePage(PageIndex, True) Then ShowPage(StepFrom(PageIndex, 1))
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If PageIndex <= PageNames.WELCOME Then Return
        If LeavePage(PageIndex, False) Then ShowPage(StepFrom(PageIndex, -1))
    End Sub

    ''' <summary>
    ''' False disables the buttons while a job runs; True enables those the current page allows.
    ''' </summary>
    Private Sub EnableNavigation(ByVal flag As Boolean)
        btnPrev.Enabled = flag AndAlso PageIndex > PageNames.WELCOME
        btnNext.Enabled = flag AndAlso PageIndex < PageNames.FINISH_UP
        btnFinish.Enabled = flag AndAlso PageIndex = PageNames.FINISH_UP
        Cursor = IIf(flag, Cursors.Default, Cursors.WaitCursor)
    End Sub

    ''' <summary>
    ''' Opens the EDM on the port in My.Settings.ComPort, or on the port FindEDM finds when that
    ''' one is unset or fails, and keeps the port that worked. On failure the status bar shows why.
    ''' </summary>
    Private Function Connect() As Boolean
        Dim port As String = My.Settings.ComPort
        Dim ok As Boolean
        EnableNavigation(False)
        Try
            ok = port <> "" AndAlso EDM.Open(port, 19200)
            If Not ok Then
                port = EDM.FindEDM(19200)
                ok = port <> "" AndAlso EDM.Open(port, 19200)
            End If
        Finally
            EnableNavigation(True)
        End Try
        If ok Then
            My.Settings.ComPort = port
        ElseIf port = "" Then
            UpdateStatus("EDM not found")
        Else
            UpdateStatus(EDM.Status)
        End If
        Return ok
    End Function

    ''' <summary>
    ''' Writes the configuration to the EDM, then sets its clock when the save page asks for it.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        If PageIndex <> PageNames.FINISH_UP Then Return
        Dim savePage As WizSave = Pages(PageNames.FINISH_UP)
        Dim ok As Boolean
        EnableNavigation(False)
        Try
            ok = EDM.SaveAll()
            If ok AndAlso savePage.cbSetClock.Checked Then ok = EDM.SetTimeDate(savePage.TimePicker1.Value)
            If ok AndAlso My.Settings.ResetAfterChange Then EDM.SWReset()
        Finally
            EnableNavigation(True)
        End Try
        If Not ok Then
            UpdateStatus(EDM.Status)
            Return
        End If
        UpdateStatus("Configuration saved to the EDM")
        If My.Settings.ExitWhenDone Then Close()
    End Sub

#End Region

#Region " Menu "

    ''' <summary>
    ''' A .cfg file holds the configuration (ReadNVFile), and the .dcf file of the same name beside
    ''' it the display configuration; a .dcf file alone holds only the display configuration.
    ''' </summary>
    Friend Function OpenConfiguration(ByVal fname As String) As Boolean
        Dim ok As Boolean
        If fname.ToUpper.EndsWith(".DCF") Then
            ok = EDM.ReadDcfFile(fname)
        Else
            ok = EDM.ReadNVFile(fname)
            If ok AndAlso File.Exists(Path.ChangeExtension(fname, "dcf")) Then ok = EDM.ReadDcfFile(fname)
        End If
        UpdateStatus(IIf(ok, "Configuration read from " & fname, "Unable to read " & fname))
        If ok Then ShowPage(PageIndex)
        Return ok
    End Function

    Friend Function SaveConfiguration(ByVal fname As String) As Boolean
        Dim ok As Boolean
        LeavePage(PageIndex, False)
        If fname.ToUpper.EndsWith(".DCF") Then
            ok = EDM.WriteDcfFile(fname)
        Else
            ok = EDM.WriteNVFile(fname) AndAlso EDM.WriteDcfFile(fname)
        End If
        UpdateStatus(IIf(ok, "Configuration saved to " & fname, "Unable to save " & fname))
        Return ok
    End Function

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then OpenConfiguration(OpenFileDialog1.FileName)
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        If SaveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then SaveConfiguration(SaveFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' The report goes to the printer My.Settings.PrinterName names, the default one when empty.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Try
            ConfigurationReport.Print()
            UpdateStatus("Configuration report sent to " & ConfigurationReport.PrinterName)
        Catch ex As Exception
            UpdateStatus("Printing failed: " & ex.Message)
        End Try
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Close()
    End Sub

    Private Sub mnuExpert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExpert.Click
        If PageIndex > PageNames.CABLE_UP AndAlso Not LeavePage(PageIndex, False) Then Return
        My.Settings.ExpertMode = Not My.Settings.ExpertMode
        mnuExpert.Checked = My.Settings.ExpertMode
        SetExpertPages()
        If Pages(PageIndex) Is Nothing Then PageIndex = StepFrom(PageIndex, 1)
        ShowPage(PageIndex)
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Closing the help window disposes it; a new one takes its place.
        If Help.IsDisposed Then Help = New HelpForm
        Help.Show()
        Help.LoadFile("EzConfig.htm", "EzConfig Help")
        Help.UpdateWindowPostion(Me)
    End Sub

    Private Sub Wizard_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        If Help.Visible Then Help.UpdateWindowPostion(Me)
    End Sub

#End Region

End Class
