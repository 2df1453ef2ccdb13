''' <summary>
''' Offers clock-setting options (GMT or local time, 12- or 24-hour) and shows save progress. Load
''' restores the options from My.Settings, and each handler writes its change back and saves at
''' once. GMT forces 24-hour time.
''' </summary>
Public Class WizSave
    Inherits WizardPanel.WizardPanel

    ''' <summary>
    ''' Unchecking disables every clock option and stops TimePicker1's running clock.
    ''' </summary>
    Private Sub cbSetClock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSetClock.CheckedChanged
        rbGMT.Enabled = cbSetClock.Checked
        rbLocalTime.Enabled = cbSetClock.Checked
        rb12Hour.Enabled = cbSetClock.Checked
        rb24Hour.Enabled = cbSetClock.Checked
        TimePicker1.Enabled = cbSetClock.Checked
        TimePicker1.RunClock = cbSetClock.Checked
    End Sub

    Public WriteOnly Property Status() As String
        Set(ByVal Value As String)
            ' Text is appended as given, so callers add any line breaks; DoEvents repaints the box
            ' during long work.
            SaveStatus.AppendText(Value)
            SaveStatus.Focus()
            SaveStatus.ScrollToCaret()
            Application.DoEvents()
        End Set
    End Property

    Private Sub WizSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbSetClock.Checked = My.Settings.SetClock

        rbLocalTime.Checked = True
        rb24Hour.Checked = True

        ' Set after the defaults above, so a false setting still leaves one button checked; this
        ' also runs rbGMT's handler.
        rbGMT.Checked = My.Settings.PreferGMT
        rb12Hour.Checked = My.Settings.Prefer12HourClock
        TimePicker1.RunClock = cbSetClock.Checked
    End Sub

    Private Sub rbGMT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGMT.CheckedChanged
        My.Settings.PreferGMT = rbGMT.Checked
        TimePicker1.GMTClock = rbGMT.Checked

        ' GMT allows only 24-hour display, so rb12Hour is forced off and hidden.
        If rbGMT.Checked = True Then
            rb24Hour.Checked = True
            rb12Hour.Enabled = False
        Else
            rb12Hour.Enabled = True
        End If
        rb12Hour.Visible = rb12Hour.Enabled
        My.Settings.Save()
    End Sub

    Private Sub rbHour_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb12Hour.CheckedChanged, rb24Hour.CheckedChanged
        My.Settings.Prefer12HourClock = rb12Hour.Checked
        TimePicker1.TwelveHourClock = rb12Hour.Checked
        My.Settings.Save()
    End Sub
End Class
