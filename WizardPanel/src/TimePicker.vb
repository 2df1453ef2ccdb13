' A time display that normally runs as a clock, with Timer1 refreshing the text from the local or
' UTC time on each tick. The user can type a time or turn the mouse wheel, and either one changes
' m_Offset rather than the clock reading. Value is always the clock reading less m_Offset, so a
' time the user sets keeps advancing afterwards. The clock stops while the text box has focus, so
' ticks cannot overwrite the user's typing. On Leave the text is parsed through SetValue and the
' clock starts again.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class TimePicker
    Inherits UserControl

    Dim m_12HourClock As Boolean = False
    Dim m_GMT As Boolean = False
    Dim m_ShowSecs As Boolean = False
    ''' <summary>
    ''' Raw clock reading, local or UTC, which each tick overwrites; it is not the time that is
    ''' shown.
    ''' </summary>
    Dim m_Value As DateTime = Now
    Dim m_HH_Selected As Boolean = False
    Dim m_MM_Selected As Boolean = False
    Dim m_SS_Selected As Boolean = False
    ''' <summary>
    ''' Gap between the clock and the shown time, starting at zero; SetValue replaces it and the
    ''' mouse wheel adds to it.
    ''' </summary>
    Dim m_Offset As TimeSpan

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Overrides Property Text() As String
        Get
            Return m_TextBox.Text
        End Get
        Set(ByVal value As String)
            m_TextBox.Text = value
            Me.Invalidate()
        End Set
    End Property 'Text 

    Public Property TwelveHourClock() As Boolean
        Get
            Return (m_12HourClock)
        End Get
        Set(ByVal value As Boolean)
            m_12HourClock = value
        End Set
    End Property 'TwelveHourClock 

    Public Property Value() As DateTime
        Get
            Return (m_Value.Subtract(m_Offset))
        End Get
        Set(ByVal value As DateTime)
            ' Only the raw reading is stored and m_Offset still applies; while the clock runs, the
            ' next tick replaces it.
            m_Value = value
        End Set
    End Property 'Value 

    Public WriteOnly Property GMTClock() As Boolean
        Set(ByVal value As Boolean)
            m_GMT = value
        End Set
    End Property 'GMTClock 

    Public WriteOnly Property ShowSeconds() As Boolean
        Set(ByVal value As Boolean)
            m_ShowSecs = value
        End Set
    End Property 'ShowSeconds 

    Public Property RunClock() As Boolean
        Get
            Return (Timer1.Enabled)
        End Get
        Set(ByVal value As Boolean)
            Timer1.Enabled = value
        End Set
    End Property 'RunClock 

    Private Function ValueString() As String
        If m_12HourClock = True Then
            If m_ShowSecs Then
                ' With hh the hour shows as 01 to 12 and the format includes no AM/PM part.
                Return (Value.ToString("hh:mm:ss"))
            Else
                Return (Value.ToString("hh:mm"))
            End If
        Else ' 24HourClock
            If m_ShowSecs Then
                Return (Value.ToString("HH:mm:ss"))
            Else
                Return (Value.ToString("HH:mm"))
            End If
        End If
    End Function 'ValueString 

    ''' <summary>
    ''' Takes a typed HH:mm or HH:mm:ss as the time of the date shown: the offset becomes the clock
    ''' time less the typed time, so Value is the typed time and runs on with the clock. On the
    ''' 12-hour clock the shown half of the day is kept. Text that is not a time leaves Value as it was.
    ''' </summary>
    Private Sub SetValue(ByVal s As String)
        Dim parts() As String = s.Trim.Split(":"c)
        Dim hh, mm, ss As Integer
        If parts.Length < 2 OrElse parts.Length > 3 Then Exit Sub
        If Not Integer.TryParse(parts(0), hh) OrElse Not Integer.TryParse(parts(1), mm) Then Exit Sub
        If parts.Length = 3 AndAlso Not Integer.TryParse(parts(2), ss) Then Exit Sub
        If m_12HourClock Then
            If hh < 1 OrElse hh > 12 Then Exit Sub
            ' Example: typing 3 while Value.Hour is 14 gives 3 + 12 = 15; typing 12 in the morning
            ' gives 0.
            hh = (hh Mod 12) + IIf(Value.Hour >= 12, 12, 0)
        End If
        If hh < 0 OrElse hh > 23 OrElse mm < 0 OrElse mm > 59 OrElse ss < 0 OrElse ss > 59 Then Exit Sub
        ' The date is taken from the current Value, so typing a time never changes the day.
        Dim typed As DateTime = Value.Date.Add(New TimeSpan(hh, mm, ss))
        m_Value = IIf(m_GMT, Now.ToUniversalTime, Now)
        ' Example: with the clock at 10:00:00 and 09:30 typed, the offset is 30 minutes, so Value
        ' then shows 09:30 and runs on from there.
        m_Offset = m_Value.Subtract(typed)
    End Sub 'SetValue 

    Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
        MyBase.OnValidating(e)
        ' Validate the text string 
        Dim ValidatedOK As Boolean = False
        Try
            Text = Text.Trim
            ' Only the presence of a colon is checked here; whether the text is a valid time is
            ' left to SetValue on Leave.
            Dim Index As Integer = Text.IndexOf(":")
            If Index = -1 Then
                ValidatedOK = True
            End If
        Catch ex As Exception
            ValidatedOK = True
        End Try
        ' Text with no colon, or a failure while trimming, cancels validation, which keeps the
        ' focus and restores the formatted time.
        If ValidatedOK Then
            e.Cancel = True
            ' Stop passing the focus until the Text string is valid 
            Text = ValueString()
            Me.Invalidate() ' Refresh 
        End If
    End Sub 'OnValidating 

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        m_Value = Now
        If m_GMT Then m_Value = Now.ToUniversalTime
        Text = ValueString()
    End Sub 'Timer1_Tick 

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' This runs before the base load, so the clock stays stopped until RunClock is set or the
        ' text box is left.
        RunClock = False
        MyBase.OnLoad(e)
    End Sub

    Private Sub m_TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_TextBox.Enter
        RunClock = False
    End Sub

    Private Sub m_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_TextBox.Leave
        SetValue(Text)
        RunClock = True
    End Sub

    Private Sub m_TextBox_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_TextBox.MouseWheel
        ' / is floating-point division, so only a zero Delta exits here.
        If e.Delta / 120 = 0 Then Exit Sub
        ' One notch of 120 adds 60 seconds to m_Offset, and because Value subtracts the offset,
        ' the shown time moves a minute earlier.
        Dim delta As New TimeSpan(0, 0, CInt(e.Delta * 60 / 120))
        m_Offset = m_Offset.Add(delta)
        Text = ValueString()
    End Sub
End Class
