Imports System.ComponentModel
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class TimePickerTests
    ' The inner text box is the designer's Friend field; its Leave raises the control's own handler.
    Private Shared Sub LeaveTextBox(ByVal tp As WizardPanel.TimePicker)
        ' The inner text box is taken as the picker's first child control; if anything else is
        ' first, this cast throws.
        Dim box As TextBox = CType(tp.Controls(0), TextBox)
        ' OnLeave is protected on Control, so it is found with NonPublic and invoked on the box
        ' itself, raising Leave without a shown form or real focus change.
        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function Validate(ByVal tp As WizardPanel.TimePicker) As Boolean
        Dim e As New CancelEventArgs()
        ' OnValidating is called with a fresh CancelEventArgs, and its Cancel flag comes back as
        ' the result: True means the picker refused its text.
        GetType(WizardPanel.TimePicker).GetMethod("OnValidating", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tp, New Object() {e})
        Return e.Cancel
    End Function

    <Fact>
    Public Sub TypedTimeBecomesValue()
        Using tp As New WizardPanel.TimePicker()
            tp.ShowSeconds = True
            tp.Value = New DateTime(2026, 3, 4, 8, 0, 0)
            ' Typing 13:45:10 replaces only the time of day, so the expected value keeps the date
            ' already in Value.
            tp.Text = "13:45:10"
            LeaveTextBox(tp)
            Assert.Equal(New DateTime(2026, 3, 4, 13, 45, 10), tp.Value)
            Assert.True(tp.RunClock)
        End Using
    End Sub

    <Fact>
    Public Sub TwelveHourClockKeepsTheHalfOfTheDay()
        Using tp As New WizardPanel.TimePicker()
            tp.TwelveHourClock = True
            tp.Value = New DateTime(2026, 3, 4, 15, 0, 0)
            ' On a twelve-hour clock the value is in the afternoon (15:00), so typed 02:30 becomes
            ' 14:30.
            tp.Text = "02:30"
            LeaveTextBox(tp)
            Assert.Equal(New DateTime(2026, 3, 4, 14, 30, 0), tp.Value)
            ' 13:30 is out of range for a twelve-hour clock, so the value is expected to stay at
            ' 14:30.
            tp.Text = "13:30"
            LeaveTextBox(tp)
            Assert.Equal(New DateTime(2026, 3, 4, 14, 30, 0), tp.Value)
        End Using
    End Sub

    <Fact>
    Public Sub TextWithoutColonIsRefusedAndRewritten()
        Using tp As New WizardPanel.TimePicker()
            tp.Value = New DateTime(2026, 3, 4, 9, 5, 0)
            ' Text without a colon is refused and then rewritten from Value as 09:05.
            tp.Text = "1345"
            Assert.True(Validate(tp))
            Assert.Equal("09:05", tp.Text)
            tp.Text = "10:00"
            Assert.False(Validate(tp))
        End Using
    End Sub
End Class
