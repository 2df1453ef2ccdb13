''' <summary>
''' Wraps the inner control UpDownCtl and forwards its value, range, step, format and colour
''' properties to it. Each setter writes through only when the new value differs from the current
''' one. Value is clamped into Minimum..Maximum, while Maximum and Minimum are cut to the current
''' DecimalPlaces before they are stored, so DecimalPlaces should be set before the bounds. Changed
''' is raised whenever the inner value changes, and numeric text typed by the user is pushed back
''' through Value when focus leaves.
''' </summary>
Public Class TELVERIA_UpDownCtl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Property Value() As Decimal
        Get
            Return UpDownCtl.Value
        End Get
        Set(ByVal newVal As Decimal)
            ' The test uses the unclamped value, so setting 150 when the value is already 100 with
            ' Maximum 100 still runs the clamp and assigns 100 again.
            If UpDownCtl.Value <> newVal Then
                ' Clamping keeps the stored value inside the current bounds: with Minimum 0 and
                ' Maximum 100, setting -5 stores 0 and setting 150 stores 100.
                If newVal < UpDownCtl.Minimum Then newVal = UpDownCtl.Minimum
                If newVal > UpDownCtl.Maximum Then newVal = UpDownCtl.Maximum
                UpDownCtl.Value = newVal
            End If
        End Set
    End Property
    ''' <summary>
    ''' Truncates toward negative infinity at DecimalPlaces digits, and more than 3 places acts as
    ''' 0. With 2 places, 12.347 gives 12.34 and -1.235 gives -1.24.
    ''' </summary>
    Private Function RoundUp(ByVal val As Double) As Double
        Dim tempVal As Double
        Select Case UpDownCtl.DecimalPlaces
            Case 3
                tempVal = Int(val * 1000)
                Return tempVal / 1000
            Case 2
                tempVal = Int(val * 100)
                Return tempVal / 100
            Case 1
                tempVal = Int(val * 10)
                Return tempVal / 10
            Case Else

                tempVal = Int(val)
                Return tempVal
        End Select
    End Function
    ''' <summary>
    ''' Fix truncates toward zero rather than downward, so with 2 places 12.347 gives 12.34 but
    ''' -1.235 gives -1.23, and more than 3 places acts as 0.
    ''' </summary>
    Private Function RoundDown(ByVal val As Double) As Double
        Dim tempVal As Double
        Select Case UpDownCtl.DecimalPlaces
            Case 3
                tempVal = Fix(val * 1000)
                Return tempVal / 1000
            Case 2
                tempVal = Fix(val * 100)
                Return tempVal / 100
            Case 1
                tempVal = Fix(val * 10)
                Return tempVal / 10
            Case Else

                tempVal = Fix(val)
                Return tempVal
        End Select
    End Function

    Public Property Maximum() As Decimal
        Get
            Return UpDownCtl.Maximum
        End Get
        Set(ByVal newVal As Decimal)
            If UpDownCtl.Maximum <> newVal Then
                ' The Decimal passes through Double and is floored, so with 1 decimal place
                ' setting 7.86 stores 7.8. A later set of 7.86 differs from 7.8 and is cut again.
                UpDownCtl.Maximum = RoundUp(newVal)
            End If
        End Set
    End Property
    Public Property Minimum() As Decimal
        Get
            Return UpDownCtl.Minimum
        End Get
        Set(ByVal newVal As Decimal)
            If UpDownCtl.Minimum <> newVal Then
                ' Minimum is truncated toward zero, so with 1 decimal place -2.47 becomes -2.4,
                ' which raises the lower bound slightly.
                UpDownCtl.Minimum = RoundDown(newVal)
            End If
        End Set
    End Property
    Public Property Increment() As Decimal
        Get
            Return UpDownCtl.Increment
        End Get
        Set(ByVal newVal As Decimal)
            If UpDownCtl.Increment <> newVal Then
                UpDownCtl.Increment = newVal
            End If
        End Set
    End Property
    Public Property DecimalPlaces() As Integer
        Get
            Return UpDownCtl.DecimalPlaces
        End Get

        Set(ByVal newVal As Integer)
            ' Changing DecimalPlaces does not re-cut bounds already stored; only later Maximum or
            ' Minimum sets use the new count.
            If UpDownCtl.DecimalPlaces <> newVal Then
                UpDownCtl.DecimalPlaces = newVal
            End If
        End Set
    End Property
    Public Overloads Overrides Property ForeColor() As Color
        Get
            Return UpDownCtl.ForeColor
        End Get
        Set(ByVal newVal As Color)
            If Not UpDownCtl.ForeColor.Equals(newVal) Then
                UpDownCtl.ForeColor = newVal
            End If
        End Set
    End Property
    Public Overloads Overrides Property BackColor() As Color
        Get
            Return UpDownCtl.BackColor
        End Get
        Set(ByVal newVal As Color)
            If Not UpDownCtl.BackColor.Equals(newVal) Then
                UpDownCtl.BackColor = newVal
            End If
        End Set
    End Property
    Public Property TextAlign() As HorizontalAlignment
        Get
            Return UpDownCtl.TextAlign
        End Get
        Set(ByVal newVal As HorizontalAlignment)
            If UpDownCtl.TextAlign <> newVal Then
                UpDownCtl.TextAlign = newVal
            End If
        End Set
    End Property
    Public Property [ReadOnly]() As Boolean
        Get
            Return UpDownCtl.ReadOnly
        End Get
        Set(ByVal newVal As Boolean)
            If UpDownCtl.ReadOnly <> newVal Then
                UpDownCtl.ReadOnly = newVal
            End If
        End Set
    End Property
    Public ReadOnly Property Locked() As Boolean
        Get
            ' Locked depends only on the background colour: any BackColor other than exactly white
            ' reports True, whatever ReadOnly holds.
            If UpDownCtl.BackColor.Equals(Color.White) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    ''' <summary>
    ''' Inner and outer control get the same size so the wrapper fits the inner control exactly.
    ''' </summary>
    Public Sub SetSize(ByVal width As Integer, ByVal height As Integer)
        UpDownCtl.Width = width
        UpDownCtl.Height = height
        Me.Width = width
        Me.Height = height
    End Sub
    Public Event Changed()
    Private Sub UpDownCtl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownCtl.ValueChanged
        ' Fires for every inner value change, whether from the user, the arrows, or the Value
        ' setter.
        RaiseEvent Changed()
    End Sub
    Private Sub UpDownCtl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownCtl.LostFocus
        ' IsNumeric leaves non-numeric text untouched. Assigning through Value clamps typed input,
        ' so typing 250 with Maximum 100 stores 100.
        If IsNumeric(UpDownCtl.Text) AndAlso UpDownCtl.Text <> UpDownCtl.Value Then
            Value = UpDownCtl.Text
        End If
    End Sub
End Class
