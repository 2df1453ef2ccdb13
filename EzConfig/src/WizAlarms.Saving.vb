' Writes the alarm limits set on this wizard panel into EDM's configuration, picking the turbine
' or piston set of key codes by TurbineMode. Each control value is scaled where needed and passed
' to EDM.SetHighLimit or EDM.SetLowLimit under a key code that differs between the two modes, so
' one control can land on different keys (HiOilP goes to key 13 in turbine mode, 17 otherwise). A
' few settings are stored straight into EDM.Cfg fields instead. The NeedSave flag gates the whole
' save and is cleared only after every write succeeds.
Option Strict Off
Option Explicit On 
Imports WizardPanel
Partial Public Class WizAlarms
	Inherits WizardPanel.WizardPanel
	
	''' <summary>
	''' Does nothing unless NeedSave is set. The whole body sits in a Try, so a failure is logged
	''' rather than thrown to the caller, and NeedSave then stays set so a later call repeats the
	''' full save.
	''' </summary>
	Sub SaveAlarms()
		Dim ConversionFactor As Integer
		Dim KeyCode As Byte
		
		Try
            If Not NeedSave Then Exit Sub

            ' Factor applied only to the remaining and fuel flow low limits: 10 when units_idx is
            ' 0 or less, 1 otherwise. For example, LowFF 12 is sent as 120 with units_idx 0 and as
            ' 12 with units_idx 1.
            ConversionFactor = 10
            If EDM.Cfg.units_idx > 0 Then ConversionFactor = 1

            If TurbineMode() = True Then
                KeyCode = 0
                EDM.SetHighLimit(KeyCode, HiAmps.Value, False)

                KeyCode = 20 'voltage
                ' Battery limits are sent times ten in both modes, so a control value of 28
                ' becomes 280.
                EDM.SetHighLimit(KeyCode, HiBatt.Value * 10, False)
                KeyCode = 20 'voltage
                EDM.SetLowLimit(KeyCode, LowBatt.Value * 10, False)

                'do not allow pressure alarms if not enabled
                If EDM.Cfg.FPTransducer > 0 Then
                    ' Transducer values above 2 send the fuel pressure limits unscaled, while
                    ' values 1 and 2 multiply them by ten.
                    If EDM.Cfg.FPTransducer > 2 Then 'AuraLink
                        KeyCode = 4
                        EDM.SetLowLimit(KeyCode, LowFP.Value, False)
                        KeyCode = 4
                        EDM.SetHighLimit(KeyCode, HiFP.Value, False)
                    Else 'HighPressure
                        KeyCode = 4
                        EDM.SetLowLimit(KeyCode, LowFP.Value * 10, False)
                        KeyCode = 4
                        EDM.SetHighLimit(KeyCode, HiFP.Value * 10, False)
                    End If
                Else
                    ' With no transducer configured, key 4 still receives fixed low and high
                    ' constants instead of the panel's values.
                    KeyCode = 4
                    EDM.SetLowLimit(KeyCode, &HFFFFFFFF, False)
                    KeyCode = 4
                    EDM.SetHighLimit(KeyCode, &HFF, False)
                End If

                KeyCode = 13 'PSI
                EDM.SetHighLimit(KeyCode, HiOilP.Value, False)
                KeyCode = 13
                EDM.SetLowLimit(KeyCode, LowOilP.Value, False)

                KeyCode = 12 'TOT
                EDM.SetHighLimit(KeyCode, HiOilT.Value, False)
                KeyCode = 12
                EDM.SetLowLimit(KeyCode, LowOilT.Value, False)

                KeyCode = 15 'REM
                EDM.SetLowLimit(KeyCode, LowRem.Value * ConversionFactor, False)

                KeyCode = 2 'END
                EDM.SetLowLimit(KeyCode, LowEnd.Value, False)

                KeyCode = 3 'FF
                EDM.SetLowLimit(KeyCode, LowFF.Value * ConversionFactor, False)

                KeyCode = 5 'ITT
                EDM.SetHighLimit(KeyCode, HiITT.Value, False)

                KeyCode = 18 'TRQ
                EDM.SetHighLimit(KeyCode, HiTorque.Value * 10, False)

                KeyCode = 9
                EDM.SetHighLimit(KeyCode, HiNg.Value * 10, False)
                KeyCode = 9
                EDM.SetLowLimit(KeyCode, LowNg.Value * 10, False)

                KeyCode = 10 'NP
                EDM.SetHighLimit(KeyCode, HiNp.Value, False)
            Else
                Dim cht_lim As Integer

                KeyCode = 0
                EDM.SetHighLimit(KeyCode, HiAmps.Value, False)

                KeyCode = 1
                EDM.SetHighLimit(KeyCode, HiBatt.Value * 10, False)

                KeyCode = 1
                EDM.SetLowLimit(KeyCode, LowBatt.Value * 10, False)

                KeyCode = 3
                EDM.SetHighLimit(KeyCode, HiCHT.Value, False)

                KeyCode = 20
                EDM.SetHighLimit(KeyCode, HiTIT.Value, False)

                ' These two settings bypass SetHighLimit and are assigned directly to Cfg fields.
                EDM.Cfg.egt_dif = HiDif.Value
                EDM.Cfg.hi_cld = HiCLD.Value

                ' When gauge 14 needs no high alarm, HiMAP is ignored and map_lim takes the last
                ' entry of Limits(14), at index RangeCnt - 1 (index 2 when RangeCnt is 3).
                If Not EDM.Gauges(14).HighAlarmReqd Then
                    cht_lim = EDM.Limits(14)(EDM.Limits(14).RangeCnt - 1)
                    EDM.Cfg.map_lim = cht_lim
                Else
                    KeyCode = 14
                    EDM.SetHighLimit(KeyCode, HiMAP.Value * 10, False)
                End If

                ' The low MAP limit is written only when LowLimitRequired(24) is true; otherwise
                ' key 14's low limit is left untouched.
                If LowLimitRequired(24) Then
                    KeyCode = 14
                    EDM.SetLowLimit(KeyCode, LowMAP.Value * 10, False)
                End If

                If EDM.Cfg.FPTransducer > 0 Then
                    ' Unlike the turbine branch, sending unscaled values here also needs
                    ' FullVersion above &H1A533. A transducer above 2 on a lower version falls
                    ' through to the times-ten path.
                    If EDM.Cfg.FPTransducer > 2 And EDM.FullVersion > &H1A533 Then 'AuraLink
                        KeyCode = 8
                        EDM.SetLowLimit(KeyCode, LowFP.Value, False)

                        KeyCode = 8
                        EDM.SetHighLimit(KeyCode, HiFP.Value, False)
                    Else 'HighPressure
                        KeyCode = 8
                        EDM.SetLowLimit(KeyCode, LowFP.Value * 10, False)
                        KeyCode = 8
                        EDM.SetHighLimit(KeyCode, HiFP.Value * 10, False)
                    End If
                Else
                    KeyCode = 8
                    EDM.SetLowLimit(KeyCode, &HFFFFFFFF, False)
                    KeyCode = 8
                    EDM.SetHighLimit(KeyCode, &HFF, False)
                End If

                KeyCode = 19
                EDM.SetHighLimit(KeyCode, HiRPM.Value, False)

                KeyCode = 17
                EDM.SetHighLimit(KeyCode, HiOilP.Value, False)

                KeyCode = 17
                EDM.SetLowLimit(KeyCode, LowOilP.Value, False)

                KeyCode = 16
                EDM.SetHighLimit(KeyCode, HiOilT.Value, False)

                KeyCode = 16
                EDM.SetLowLimit(KeyCode, LowOilT.Value, False)

                KeyCode = 18
                EDM.SetLowLimit(KeyCode, LowRem.Value * ConversionFactor, False)

                KeyCode = 22
                EDM.SetLowLimit(KeyCode, LowEnd.Value, False)

                KeyCode = 7
                EDM.SetLowLimit(KeyCode, LowFF.Value * ConversionFactor, False)

                KeyCode = 2
                EDM.SetHighLimit(KeyCode, HiCDT.Value, False)
            End If
            ' Reached only if every write above completed without an exception.
            NeedSave = False

        Catch ex As Exception
            ' The exception is only logged, so the caller gets no signal that the save failed.
            Globals.DbgOut("SaveAlarm: " & ex.ToString)
        End Try

	End Sub
End Class
