''' <summary>
''' A user control that pairs a numeric up-down (Numeric) with a colour drop-down (Color), and
''' exposes the number's range and value plus one of six colour choices. The colour is held three
''' ways: the index m_Color, the value m_ColorValue, and the drop-down's painted back and fore
''' colours. SelectColor keeps them in step. It paints the drop-down, then assigns ColorValue, whose
''' setter maps the colour name back to an index and selects it. A new selection, new text or a
''' numeric value change raises Changed. HighOrLowLimit and Enabled switch both child controls
''' together.
''' </summary>
Public Class LimitCtl

    ''' <summary>
    ''' Ends up as an index from 0 to 5, because the ColorValue setter overwrites whatever
    ''' SelectedColor stored first.
    ''' </summary>
    Private m_Color As Byte
    Private m_ColorValue As System.Drawing.Color

    Public Event Changed()

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Property DecPlaces() As Byte
        Get
            Return Numeric.DecimalPlaces
        End Get
        Set(ByVal Value As Byte)
            Numeric.DecimalPlaces = Value
        End Set
    End Property

    Public Property SelectedColor() As Byte
        Get
            ' Adds an offset to the stored index, so a stored index of 3 gives (3 And 127) + 192 =
            ' 195.
            Return (m_Color And 127) + 192
        End Get
        Set(ByVal Value As Byte)
            ' The raw byte lasts only until SelectColor assigns ColorValue. Setting 13 gives 13
            ' And 7 = 5, which is Blue, so m_Color becomes 5 and the getter returns 197.
            m_Color = Value
            Color.BackColor = SelectColor(Value)
            ' Math.Min caps low bits 6 and 7 at index 5, which matches SelectColor's Case Else,
            ' since that case also paints blue.
            Color.SelectedIndex = Math.Min(CInt(Value And 7), 5)
        End Set
    End Property

    Public Property ColorValue() As System.Drawing.Color
        Get
            Return m_ColorValue
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Dim Temp As String

            m_ColorValue = Value
            Temp = Value.ToString
            ' Matching is on the ToString text, so only named colours such as Color.Red match. An
            ' equal colour built from ARGB falls to Case Else and gives index 1, while
            ' m_ColorValue still keeps the colour that was passed in.
            Select Case Temp
                Case "Color [DarkSlateGray]"
                    m_Color = 0
                Case "Color [Lime]"
                    m_Color = 1
                Case "Color [Yellow]"
                    m_Color = 2
                Case "Color [Red]"
                    m_Color = 3
                Case "Color [White]"
                    m_Color = 4
                Case "Color [Blue]"
                    m_Color = 5
                Case Else
                    m_Color = 1
            End Select
            Color.SelectedIndex = m_Color
        End Set
    End Property

    Public Property Value() As Double
        Get
            Return Numeric.Value
        End Get
        Set(ByVal Value As Double)
            Numeric.Value = Value
        End Set
    End Property

    Public Property Minimum() As Double
        Get
            Return Numeric.Minimum
        End Get
        Set(ByVal Value As Double)
            Numeric.Minimum = Value
        End Set
    End Property

    Public Property Maximum() As Double
        Get
            Return Numeric.Maximum
        End Get
        Set(ByVal Value As Double)
            Numeric.Maximum = Value
        End Set
    End Property

    Public Property Increment() As Double
        Get
            Return Numeric.Increment
        End Get
        Set(ByVal Value As Double)
            Numeric.Increment = Value
        End Set
    End Property

    Public Property HighOrLowLimit() As Boolean
        Get
            Return Not Color.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Color.Enabled = Not Value
            Numeric.Enabled = Not Value
            ' SelectColor(3) paints the drop-down red and, through ColorValue, sets m_Color and
            ' SelectedIndex to 3. Its return value is not needed here.
            If Value = True Then
                SelectColor(3)
            End If
        End Set
    End Property

    Public Overloads Property Enabled() As Boolean
        Get
            Return Numeric.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Numeric.Enabled = Value
            Color.Enabled = Value
            Numeric.Enabled = Value
            ' Only the painted colour changes here, so ColorValue and m_Color keep their last
            ' choice.
            If Color.Enabled = False Then Color.BackColor = System.Drawing.Color.LightSteelBlue
        End Set
    End Property


    Private Function SelectColor(ByVal index As Integer) As System.Drawing.Color
        ' Only the low three bits are used, so index 9 acts as 1.
        Select Case index And 7
            Case 0
                Color.BackColor = System.Drawing.Color.DarkSlateGray
                Color.ForeColor = System.Drawing.Color.White
            Case 1
                Color.BackColor = System.Drawing.Color.Lime
                Color.ForeColor = System.Drawing.Color.Black
            Case 2
                Color.BackColor = System.Drawing.Color.Yellow
                Color.ForeColor = System.Drawing.Color.Black
            Case 3
                Color.BackColor = System.Drawing.Color.Red
                Color.ForeColor = System.Drawing.Color.Black
            Case 4
                Color.BackColor = System.Drawing.Color.White
                Color.ForeColor = System.Drawing.Color.Black
            Case 5
                Color.BackColor = System.Drawing.Color.Blue
                Color.ForeColor = System.Drawing.Color.White
            Case Else
                Color.BackColor = System.Drawing.Color.Blue
                Color.ForeColor = System.Drawing.Color.White
        End Select
        ' Going through the property setter keeps m_Color and SelectedIndex in step with the
        ' colour just painted.
        Me.ColorValue = Color.BackColor
        Return ColorValue
    End Function

    Private Sub Color_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Color.SelectedIndexChanged
        SelectColor(Color.SelectedIndex)
        RaiseEvent Changed()
    End Sub

    Private Sub Color_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Color.MouseDown
        ' The drop-down stays white on black while it is pressed, until a selection or text change
        ' repaints it through SelectColor.
        Color.BackColor = System.Drawing.Color.White
        Color.ForeColor = System.Drawing.Color.Black
    End Sub

    Private Sub Numeric_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numeric.ValueChanged
        RaiseEvent Changed()
    End Sub

    Private Sub Color_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Color.TextChanged
        SelectColor(Color.SelectedIndex)
        RaiseEvent Changed()
    End Sub

    'This event deals with the bug where the value set in the "Text" Property
    'was not changed when values after the decimal point were entered
    'The User didn't see the change
    Private Sub Numeric_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numeric.LostFocus
        ' Text is a string and Value a number, so both the comparison and the assignment rely on
        ' Visual Basic's implicit conversion.
        If Numeric.Text <> Numeric.Value Then
            Numeric.Value = Numeric.Text
        End If
    End Sub
End Class
