''' <summary>
''' Lets the user set a pressure baseline and start an EDM pressure calibration. It shows torque
''' controls in turbine mode and MAP controls otherwise. Load copies EDM.Cfg.map_val, which is
''' stored in tenths, into the visible control and fills CalMsg with the matching checklist. The
''' ValueChanged handlers write edits back to map_val. The calibrate button saves the configuration
''' through EDM.SaveAll, polls EDM.EDMReady, then passes the chosen baseline in tenths to
''' EDM.CalibrateMAP and closes the form.
''' </summary>
Public Class PressureCal

    ''' <summary>
    ''' Stays True until Load has set the initial control values, so the ValueChanged handlers
    ''' ignore the changes Load itself makes instead of writing them back to map_val.
    ''' </summary>
    Private LoadingForm As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PressureCal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TurbineMode() Then
            Try
                ' map_val holds tenths, so 1400 shows as 140.0; if the conversion or assignment
                ' throws, the control falls back to 140.
                TRQSetting.Value = CDec(EDM.Cfg.map_val / 10)
            Catch ex As Exception
                TRQSetting.Value = 140
            End Try
            btnCalibrate.Text = "Calibrate Torque && F-P"
            CalMsg.Text &= ControlChars.CrLf & "1) The EDM is installed w/TORQUE and FUEL-P sensors."
            CalMsg.Text &= ControlChars.CrLf & "2) The engine is currently OFF."
            CalMsg.Text &= ControlChars.CrLf & "3) You have adjusted Torque Baseline Value appropriately." & ControlChars.CrLf
            CalMsg.Text &= ControlChars.CrLf & "This change takes about 15 - 30 seconds and is in effect immediately upon completion.  It will 'zero' fuel pressure and adjust Torque to the 'Torque in PSI for 100% torque' value"
            TurbinePanel.BringToFront()
            TurbinePanel.Visible = True
        Else
            Try
                ' Uses the same tenths scaling as the torque branch, so 299 shows as 29.9, with
                ' 29.9 as the fallback.
                MAPSetting.Value = CDec(EDM.Cfg.map_val / 10)
            Catch ex As Exception
                MAPSetting.Value = 29.9
            End Try
            CalMsg.Text &= ControlChars.CrLf & "1) The EDM is installed w/MAP and FUEL-P sensors."
            CalMsg.Text &= ControlChars.CrLf & "2) The engine is currently OFF."
            CalMsg.Text &= ControlChars.CrLf & "3) You have adjusted MAP Baseline Value appropriately." & ControlChars.CrLf
            CalMsg.Text &= ControlChars.CrLf & "This change takes about 15 - 30 seconds and is in effect immediately upon completion.  It will 'zero' fuel pressure and adjust MAP to the MAP baseline value"
            TurbinePanel.SendToBack()
            TurbinePanel.Visible = False
        End If
        CalMsg.Text &= ControlChars.CrLf & "See Pilot's Guide for more information."
        LoadingForm = False
    End Sub

    Private Sub MAPSetting_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MAPSetting.ValueChanged
        If Not LoadingForm Then
            Try
                ' map_val takes the MAP control's value only when EDM.FullVersion is below 107855;
                ' at or above it the edit stays in the control alone, and any exception is
                ' swallowed.
                If EDM.FullVersion < 107855 Then
                    EDM.Cfg.map_val = Convert.ToInt32(MAPSetting.Value * 10)
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub TRQSetting_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRQSetting.ValueChanged
        If Not LoadingForm Then
            EDM.Cfg.map_val = Convert.ToInt32(TRQSetting.Value * 10)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnCalibrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalibrate.Click
        Dim pWizard As Wizard = CType(ParentForm, Wizard)

        Dim wait_for_EDM As Integer = 0
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        If EDM.SaveAll() Then
            System.Threading.Thread.Sleep(2000) 'Give edm some time to reset just in case
            ' Polls every 500 ms; the 21st failed poll, about 10.5 s after the 2 s pause, restores
            ' the cursor and gives up with an error.
            Do While Not EDM.EDMReady()
                System.Threading.Thread.Sleep(500)
                wait_for_EDM += 1
                If wait_for_EDM > 20 Then
                    Me.Cursor = Cursors.Default
                    System.Windows.Forms.MessageBox.Show("EDM not responding... Check connections and try again", "Calibration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Application.DoEvents()
            Loop
            Dim msg As String = "Calibrating pressures"
            UpdateStatus(msg)

            ' The baseline goes to CalibrateMAP in tenths, so 29.9 becomes 299; whether or not the
            ' call returns True, the method goes on to the saving status and closes the form.
            If EDM.CalibrateMAP(Convert.ToInt32(If(TurbineMode(), TRQSetting.Value, MAPSetting.Value) * 10)) Then
                System.Threading.Thread.Sleep(4000)
                EDM.Close()
                msg = "Calibration done"
                UpdateStatus(msg)
            End If
        Else
            Me.Cursor = Cursors.Default
            System.Windows.Forms.MessageBox.Show("Failed to save the current configuration data.", "Calibration Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim msg1 As String = "Saving EDM configuration changes"
        UpdateStatus(msg1)
        Close()
    End Sub

End Class
