' Shows and edits the expert calibration settings of the connected EDM as a panel of the parent
' Wizard. LoadCalSettings fills every control from EDM.Cfg while LoadingForm is True, and each
' ValueChanged handler writes its control back into EDM.Cfg only once LoadingForm is False. The
' calibration buttons save pending changes, run the device operation and reopen the port. The OAT
' up/down, the polling OATTimer and DoOATAutoCal all share CurOAT and ChangingOAT, and each step
' is sent as a single SetOATUp or SetOATDown call.
Imports GMS.Instruments
Public Class ExpertCal
    Inherits WizardPanel.FullPanel
    ''' <summary>
    ''' Starts True so that handlers fired while the controls get their first values write nothing
    ''' into EDM.Cfg before LoadCalSettings has finished.
    ''' </summary>
    Dim LoadingForm As Boolean = True
    ''' <summary>
    ''' Created only when the CALIBRATION_DISPLAY debug flag is set, so it is Nothing in normal use.
    ''' </summary>
    Dim cdf As CalDataForm
    ''' <summary>
    ''' DoOATAutoCal loops while this is True and sets it False after enough matching reads.
    ''' </summary>
    Dim CalibratingOAT As Boolean = False
    ''' <summary>
    ''' Number of consecutive polls in DoOATAutoCal that read the target temperature; any mismatch
    ''' resets it to 0.
    ''' </summary>
    Dim CalOKCnt As Short = 0
    ''' <summary>
    ''' While True, the OATUpDown handler sends no step. DoOATAutoCal holds it True for its whole
    ''' loop.
    ''' </summary>
    Dim ChangingOAT As Boolean = False
    ''' <summary>
    ''' Last OAT value read from or stepped on the device; the up/down handler compares the
    ''' control's value with it to choose the step direction.
    ''' </summary>
    Dim CurOAT As Integer = 0
    ''' <summary>
    ''' The Try absorbs the exception raised when cdf was never created.
    ''' </summary>
    Public Sub HideCalDataForm()
        Try
            cdf.Hide()
            cdf = Nothing
        Catch ex As Exception
        End Try
    End Sub
    Public Sub LoadCalSettings()
        lblNeedSave.Visible = False

        If Not EDM.Offline Then
            Try
                ' The And on the debug bits yields a nonzero value when the flag is set, which VB
                ' treats as True.
                If (My.Settings.DebugLevel And DEBUG_FLAGS.CALIBRATION_DISPLAY) Then
                    cdf = New CalDataForm
                    cdf.Show()
                End If
                If EDM.Cfg.IsPrimary Then
                    Me.gbHobsOn.Enabled = False
                Else
                    gbHobsOn.Enabled = True
                End If
            Catch ex As Exception
            End Try
        End If
        Try
            gbPressCal.Enabled = Not EDM.Offline
            gbOAT.Enabled = Not EDM.Offline
            gbAmpsZero.Enabled = Not EDM.Offline
            ' The two version tests cover every version when online, so the HOBS group's
            ' visibility is always decided. Offline, it is always hidden.
            If EDM.FullVersion < 107826 And Not EDM.Offline Then
                gbHobsOn.Visible = True
            End If
            'Don't let user set HOBS without HOBS meter
            If EDM.FullVersion > 107825 Or EDM.Offline Then
                gbHobsOn.Visible = False
            End If
        Catch ex As Exception

        End Try

        ' Set again so that a repeated call also suppresses write-back while controls are
        ' refilled.
        LoadingForm = True
        If TurbineMode() Then
            Me.gbTIT.Visible = False
            Me.gbRPM.Visible = False
            Me.gbHPCalc.Visible = False
            TurbineRPMPanel.Visible = True
            TurbineRPMPanel.BringToFront()
            Try
                ' Values below 500 are replaced by defaults and written into EDM.Cfg itself, so
                ' loading can change the configuration; for example, a stored 0 becomes 4200.
                If EDM.Cfg.Np_tach_val < 500 Then
                    EDM.Cfg.Np_tach_val = 4200
                End If
                NpTachVal.Value = EDM.Cfg.Np_tach_val
                If EDM.Cfg.Np_100pct_rpm < 500 Then
                    EDM.Cfg.Np_100pct_rpm = 2080
                End If
                Np_100_pct.Value = EDM.Cfg.Np_100pct_rpm
            Catch ex As Exception

            End Try

        Else
            TurbineRPMPanel.Visible = False
            TurbineRPMPanel.SendToBack()
            Me.gbHPCalc.Visible = True
            Me.gbHPCalc.BringToFront()
        End If
        ' Each setting sits in its own Try, so a failure to read or assign one value shows that
        ' control's fallback without stopping the rest.
        Try
            HPConstant.Value = EDM.Cfg.hp_c
        Catch ex As Exception
            HPConstant.Value = 120
        End Try
        Try
            HobsOn.Value = EDM.Cfg.rpm_hobs
        Catch ex As Exception
            HobsOn.Value = 1000
        End Try
        Try
            OATAdjust.Value = EDM.Cfg.oat_adj
        Catch ex As Exception
            OATAdjust.Value = 0
        End Try
        Try
            ' orig_tit is kept in fifths of the displayed value: a stored 3 shows as 15, and the
            ' TITAdjust handler divides by 5 again.
            TITAdjust.Value = EDM.Cfg.orig_tit * 5
        Catch ex As Exception
            TITAdjust.Value = 0
        End Try
        Try
            cbOrigTIT.Checked = EDM.Cfg.Original_TIT
            TITAdjust.Enabled = cbOrigTIT.Checked
        Catch ex As Exception

        End Try
        Try
            RFactor.Value = EDM.Cfg.Cylinders_For_RPM
        Catch ex As Exception
            RFactor.Value = EDM.Cylinders
        End Try
        Try
            HPWR.Value = EDM.Cfg.hpwr_val
        Catch ex As Exception
            HPWR.Value = 180
        End Try
        Try
            ' eng_constant is kept in hundredths: a stored 1495 shows as 14.95, the same as the
            ' fallback, and the handler multiplies by 100 again.
            EngineConstant.Value = EDM.Cfg.eng_constant / 100
        Catch ex As Exception
            EngineConstant.Value = 14.95
        End Try
        Try
            ' The shunt choice is shown but cannot be edited while PrimaryCfgLocked reports a
            ' lock.
            If PrimaryCfgLocked() Then
                Me.AmpsShunt.Enabled = False
            Else
                AmpsShunt.Enabled = True
            End If
            AmpsShunt.Text = EDM.Cfg.amps_shunt
        Catch ex As Exception

        End Try

        Try
            If Not EDM.Offline Then
                lblPartNumber.Text = "EDM P/N: " + EDM.PartNumber
                ' Version / 100 formatted "f" gives two decimals. For example, Version 350 with
                ' BuildNo 7 reads "Main: 3.50.7".
                Me.lblMainVer.Text = "Main: " & (EDM.Version / 100).ToString("f") & "." & EDM.BuildNo
                If EDM.BetaNo > 0 Then
                    lblMainVer.Text &= " Beta " & EDM.BetaNo
                End If
            Else
                lblPartNumber.Text = "EDM P/N: N/A"
                lblMainVer.Text = "Main: N/A"
            End If
            ' IIf shows the version number when it is positive and "N/A" otherwise.
            Me.lblFFVer.Text = "Fuel Flow: " & IIf(EDM.FFVersion > 0, EDM.FFVersion, "N/A")
            Me.lblDspVer.Text = "Display: " & IIf(EDM.DspVersion > 0, EDM.DspVersion, "N/A")
            ' The file name is resolved against the current working directory, and any failure
            ' leaves the labels as they were.
            Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo("EzConfig.exe")
            lblEzCfgVer.Text = "EzConfig: " & fvi.FileMajorPart & "." & fvi.FileMinorPart & "." & fvi.FileBuildPart
        Catch ex As Exception
        End Try
        Try
            ' The factory panel is shown for model 950 or with the FACTORY_CALIBRATION debug flag.
            ' The serial number, Clear All and datalog tools appear only with FACTORY_CALIBRATION.
            If ((EDM.ModelNumber = 950) Or (My.Settings.DebugLevel And DEBUG_FLAGS.FACTORY_CALIBRATION)) Then
                ' Reading the device value first makes the up/down start equal to CurOAT, so
                ' filling it sends no step.
                CurOAT = EDM.GetOAT
                OATUpDown.Value = CurOAT
                FactoryPanel.Visible = True
            End If
            If (My.Settings.DebugLevel And DEBUG_FLAGS.FACTORY_CALIBRATION) Then
                Me.tbSerialNo.Text = EDM.SerialNumber
                tbSerialNo.Visible = True
                btnSetSN.Visible = True
                btnClearAll.Visible = True
                btnEraseDatalog.Visible = True
            End If
        Catch ex As Exception

        End Try
        ' Write-back is enabled only after every control has been filled.
        LoadingForm = False
    End Sub

    ''' <summary>
    ''' Reads and writes the parent Wizard's status bar; the cast fails if the panel is not hosted
    ''' in a Wizard.
    ''' </summary>
    Private Property Status() As String
        Get
            Dim w As Wizard = Me.Parent
            Return w.StatusBar1.Text
        End Get
        Set(ByVal Value As String)
            Dim w As Wizard = Me.Parent
            w.StatusBar1.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other ValueChanged handlers, this only changes EDM.Cfg in memory; saving to the
    ''' device happens elsewhere, such as through SaveAll.
    ''' </summary>
    Private Sub OATAdjust_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OATAdjust.ValueChanged
        If Not LoadingForm Then
            EDM.Cfg.oat_adj = OATAdjust.Value

        End If
    End Sub

    Private Sub TITAdjust_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TITAdjust.ValueChanged
        If Not LoadingForm Then
            ' Reverses the load scaling: a displayed 15 stores 3.
            EDM.Cfg.orig_tit = TITAdjust.Value / 5
        End If
    End Sub

    Private Sub RFactor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RFactor.ValueChanged
        If Not LoadingForm Then
            EDM.Cfg.Cylinders_For_RPM = RFactor.Value

        End If
    End Sub

    Private Sub HPConstant_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HPConstant.ValueChanged
        If Not LoadingForm Then
            EDM.Cfg.hp_c = HPConstant.Value

        End If
    End Sub

    Private Sub HobsOn_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HobsOn.ValueChanged
        If Not LoadingForm Then
            EDM.Cfg.rpm_hobs = HobsOn.Value
        End If
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: offline check, a warning whose default is Cancel, a save
    ''' prompt, then SaveAll. InitAmps runs only if the save succeeds, and the port is closed and
    ''' reopened at 19200 afterwards.
    ''' </summary>
    Private Sub btnAmpsCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmpsCal.Click
        If EDM.Offline Then
            MessageBox.Show("This calibration cannot be done offline", "AMPS Calibration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If


        If MessageBox.Show("Do not perform this operation without a full" + _
            ControlChars.CrLf + "understanding of the calibration procedure." + _
            ControlChars.CrLf + "This procedure requires temporary wiring changes." + _
            ControlChars.CrLf + ControlChars.CrLf + "Continue with calibration?", _
            "Critical Calibration", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        ' With no pending changes the prompt is skipped, but SaveAll still runs below.
        If EDM.CfgDataChanged Or EDM.DisplayChanged Then
            If MessageBox.Show("Save current configuration changes?", "Save required", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
                MessageBox.Show("Calibration request canceled", "AMPS Calibration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
        End If
        ' Blocks the wizard's buttons so the panel cannot be left during calibration; both
        ' outcomes below re-enable them.
        EnableNavigation(False)
        If EDM.SaveAll Then
            EDM.InitAmps()
            EDM.Close()
            EDM.Open(My.Settings.ComPort, 19200, True)
            EnableNavigation(True)
            MessageBox.Show("Calibration complete.", "AMPS Calibration", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            EnableNavigation(True)
            MessageBox.Show("Failed to save the current configuration data.", "Calibration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

    End Sub

    ''' <summary>
    ''' The serial number is set on the device first; EDM.Cal is updated only when the device
    ''' accepts it.
    ''' </summary>
    Private Sub btnSetSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetSN.Click
        If MsgBox("Setting the Serial Number may cause the HOBS meters to be cleared. Have you recorded the previous values?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
            Return
        End If
        If EDM.SetSN(tbSerialNo.Text) Then
            EDM.Cal.SetSN(tbSerialNo.Text)
        Else
            MsgBox("Failed to set serial number.  SN must be a number < 65536")
        End If
    End Sub

    Private Sub btnEraseDatalog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEraseDatalog.Click
        EDM.EraseDatalog()
    End Sub

    ''' <summary>
    ''' The timer is stopped during the read so a slow GetOAT cannot overlap the next tick. It is
    ''' restarted even when the read throws. Assigning CurOAT to the up/down re-enters its handler,
    ''' which returns at once because the values match.
    ''' </summary>
    Private Sub OATTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OATTimer.Tick
        Try
            OATTimer.Enabled = False
            CurOAT = EDM.GetOAT
            OATUpDown.Value = CurOAT
        Catch ex As Exception

        End Try
        OATTimer.Start()
    End Sub

    ''' <summary>
    ''' The device is polled every 2 s only while the up/down has focus; leaving it stops the
    ''' polling.
    ''' </summary>
    Private Sub OATUpDown_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OATUpDown.Enter
        OATTimer.Interval = 2000
        OATTimer.Enabled = True
    End Sub

    Private Sub OATUpDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OATUpDown.Leave
        OATTimer.Enabled = False
    End Sub

    Private Sub OATUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OATUpDown.Click, OATUpDown.ValueChanged
        ' Mono's arrows raise no Click, so a change runs this too; a value already at CurOAT (set by
        ' a load or refresh, or .NET's Click after the change) sends no step.
        If OATUpDown.Value = CurOAT Then Return
        ' On other models the control snaps back to CurOAT without stepping. That assignment
        ' re-enters this handler, which then returns at the first check.
        If (EDM.ModelNumber <> 950) Then
            OATUpDown.Value = CurOAT
            Return
        End If
        If LoadingForm = False And ChangingOAT = False Then
            EDM.Cal.Changed = True
            ChangingOAT = True
            ' Polling is paused so a tick cannot overwrite the value while the step is sent.
            OATTimer.Enabled = False
            ' A CurOAT of 0 is treated as not yet read, so the direction is taken from a fresh
            ' device reading.
            If (CurOAT = 0) Then
                CurOAT = EDM.GetOAT
            End If

            ' Exactly one step is sent per event, whatever the size of the change. For example,
            ' going from 20 to 25 sends one SetOATUp, records 25, and the next poll shows the
            ' device's actual value.
            If OATUpDown.Value > CurOAT Then
                EDM.SetOATUp()
                Console.WriteLine("OAT Up")
            Else
                EDM.SetOATDown()
                Console.WriteLine("OAT Down")
            End If
            CurOAT = OATUpDown.Value
            ChangingOAT = False
            OATTimer.Interval = 2000
            OATTimer.Start()
        End If

    End Sub

    ''' <summary>
    ''' Digits pass unless the resulting text would exceed 32767, Backspace (code 8) passes, and
    ''' every other key is swallowed.
    ''' </summary>
    Private Sub tbSerialNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSerialNo.KeyPress
        Try
            If (Char.IsDigit(e.KeyChar)) Then
                ' This tests the text as it will be once the typed digit is added.
                If (Val(tbSerialNo.Text.Remove(tbSerialNo.SelectionStart, tbSerialNo.SelectionLength).Insert(tbSerialNo.SelectionStart, e.KeyChar)) > 32767) Then
                    MessageBox.Show("Serial number must be less than 32768", "Invalid Serial Number", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    tbSerialNo.Text = "0"
                    e.Handled = True
                    Return
                End If
                Return
            End If
            If (Not (Asc(e.KeyChar) = 8)) Then
                e.Handled = True
                Return
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' TITAdjust can be edited only while the original-TIT box is checked.
    ''' </summary>
    Private Sub cbOrigTIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOrigTIT.CheckedChanged
        If Not LoadingForm Then
            EDM.Cfg.Original_TIT = cbOrigTIT.Checked
            TITAdjust.Enabled = cbOrigTIT.Checked
        End If

    End Sub

    ''' <summary>
    ''' Clears the type, serial number and tail number, loads the default display and saves. The
    ''' datalog is erased only when SaveAll succeeds, and exceptions go to DbgOut. Navigation is
    ''' re-enabled even when the answer is No.
    ''' </summary>
    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        If MsgBox("Clear all aircraft specific settings?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
            EnableNavigation(False)
            Try
                EDM.Cfg.AC_Type = ""
                If EDM.SetSN("0") Then EDM.Cal.SetSN("0")
                EDM.Cfg.tail_no = ""
                EDM.LoadDfltDisplay()
                If EDM.SaveAll() Then
                    btnEraseDatalog_Click(sender, e)
                End If
            Catch ex As Exception
                DbgOut(ex.ToString)
            End Try
        End If
        EnableNavigation(True)
    End Sub

    Private Sub HPWR_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HPWR.ValueChanged
        If Not LoadingForm Then
            EDM.Cfg.hpwr_val = HPWR.Value
        End If

    End Sub

    Private Sub EngineConstant_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineConstant.ValueChanged
        If Not LoadingForm Then
            ' A displayed 14.95 stores 1495.
            EDM.Cfg.eng_constant = EngineConstant.Value * 100
        End If
    End Sub

    ''' <summary>
    ''' The pressure calibration runs in a modal dialog with this panel disabled. Afterwards the
    ''' port is reopened only if the dialog left it closed, which reloads the device data.
    ''' </summary>
    Private Sub btnMapCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapCal.Click
        Dim PCal As New PressureCal
        If EDM.Offline Then
            MessageBox.Show("This calibration cannot be done offline", "Pressure Calibration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        If EDM.CfgDataChanged Or EDM.DisplayChanged Then
            If MessageBox.Show("Save current configuration changes?", "Save required", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
                MessageBox.Show("Calibration request canceled", "Pressure Calibration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
        End If
        EnableNavigation(False)
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        PCal.ShowDialog(Me)
        PCal.Dispose()
        If Not EDM.IsOpen Then
            Status = "Reading new EDM calibration information"
            EDM.Open(My.Settings.ComPort, 19200, True)
            Status = "Done"
        End If
        EnableNavigation(True)
        Me.Cursor = Cursors.Default
        Me.Enabled = True
    End Sub

    Private Sub Np_100_pct_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Np_100_pct.ValueChanged
        If Not LoadingForm Then
            EDM.Cfg.Np_100pct_rpm = Np_100_pct.Value
        End If
    End Sub

    Private Sub NpTachVal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NpTachVal.ValueChanged
        If Not LoadingForm Then
            EDM.Cfg.Np_tach_val = NpTachVal.Value
        End If
    End Sub

    ''' <summary>
    ''' The shunt is stored as the selected item's text, not as its index.
    ''' </summary>
    Private Sub AmpsShunt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmpsShunt.SelectedIndexChanged
        If Not LoadingForm Then
            EDM.Cfg.amps_shunt = AmpsShunt.Text
        End If

    End Sub
    ''' <summary>
    ''' Polls the device every 2 s and sends one step toward CurTemp on each poll. It returns True
    ''' after four consecutive matching reads and False once 120 s have passed. For example, from 18
    ''' toward 20 it sends Up, Up, then needs four equal reads. Thread.Sleep blocks the UI thread
    ''' for the whole run. OATTimer is restored to its previous state on both exits.
    ''' </summary>
    Public Function DoOATAutoCal(ByVal CurTemp As Integer) As Boolean
        Dim CalEndtime As Date = Now.AddSeconds(120)
        Dim TimerWasOn As Boolean = OATTimer.Enabled

        CalibratingOAT = True
        CalOKCnt = 0
        OATTimer.Enabled = False
        StatusOut("Calibrating OAT to " & clOAT)
        While (CalibratingOAT)
            CurOAT = EDM.GetOAT
            OATUpDown.Value = CurOAT
            ChangingOAT = True
            If (CurOAT < CurTemp) Then
                CalOKCnt = 0
                EDM.SetOATUp()
                StatusOut("Adjusting OAT Up")
            ElseIf (CurOAT > CurTemp) Then
                CalOKCnt = 0
                EDM.SetOATDown()
                StatusOut("Adjusting OAT Down")
            Else
                CalOKCnt += 1
                ' Greater than 3 means the fourth consecutive match, which guards against a single
                ' reading that only passes through the target.
                If (CalOKCnt > 3) Then
                    CalibratingOAT = False
                End If
            End If
            System.Threading.Thread.Sleep(2000)
            ' The deadline is checked after each sleep, so a failed run can last up to about 2 s
            ' past the 120 s limit.
            If (Now > CalEndtime) Then
                StatusOut("Calibration failed!")
                ChangingOAT = False
                OATTimer.Enabled = TimerWasOn
                Return False
            End If
        End While
        ChangingOAT = False
        OATTimer.Enabled = TimerWasOn
        StatusOut("Calibration complete")
        Return True
    End Function
    ''' <summary>
    ''' Sets the wait cursor while disabled and enables or disables Next, Prev and Finish on the
    ''' parent Wizard together.
    ''' </summary>
    Private Sub EnableNavigation(ByVal flag As Boolean)
        Dim W As Wizard = Me.Parent
        If flag = True Then
            Me.Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.WaitCursor
        End If
        W.btnNext.Enabled = flag
        W.btnPrev.Enabled = flag
        W.btnFinish.Enabled = flag
    End Sub
End Class
