' Stands in for the third-party gauge library GMS.Instruments (namespace LGauge): a plain linear gauge
' painted from the values EzConfig sets, holding only what EzConfig calls.

Imports GMS.Instruments.Common

Namespace GMS.Instruments.LGauge

    ''' <summary>
    ''' A bar gauge. It runs left to right, or bottom to top when it is taller than wide. Across the
    ''' bar, the Inner and Outer fractions of its parts run from the top (or left) edge at 0 to the
    ''' bottom (or right) edge at 1.
    ''' </summary>
    Public Class LGauge
        Inherits Control

        Private Const EdgeGap As Single = 10
        Private ReadOnly m_Scales As GaugeCollection(Of LinearScale)
        Private ReadOnly m_Captions As GaugeCollection(Of Caption)
        Private m_Dragged As LinearNeedle

        ''' <summary>Raised when the user drags a needle; never for a change made by code.</summary>
        Public Event Change As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Black
            ForeColor = Color.White
            m_Scales = New GaugeCollection(Of LinearScale)(Me)
            m_Captions = New GaugeCollection(Of Caption)(Me)
        End Sub

        Public ReadOnly Property Scales As GaugeCollection(Of LinearScale)
            Get
                Return m_Scales
            End Get
        End Property

        Public ReadOnly Property Captions As GaugeCollection(Of Caption)
            Get
                Return m_Captions
            End Get
        End Property

        Private ReadOnly Property Vertical As Boolean
            Get
                Return Height > Width
            End Get
        End Property

        ''' <summary>Length of the value axis in pixels.</summary>
        Private ReadOnly Property AxisLength As Single
            Get
                Return Math.Max(1.0F, If(Vertical, Height, Width) - 2 * EdgeGap)
            End Get
        End Property

        ''' <summary>Thickness across the value axis in pixels.</summary>
        Private ReadOnly Property CrossLength As Single
            Get
                Return If(Vertical, Width, Height)
            End Get
        End Property

        ''' <summary>The point at fraction frac along the scale and fraction cross across it.</summary>
        Private Function PointAt(ByVal frac As Double, ByVal cross As Double) As PointF
            Dim along As Single = CSng(EdgeGap + frac * AxisLength)
            Dim across As Single = CSng(cross * CrossLength)
            If Vertical Then Return New PointF(across, Height - along)
            Return New PointF(along, across)
        End Function

        Private Function Area(ByVal frac1 As Double, ByVal frac2 As Double, ByVal cross1 As Double, ByVal cross2 As Double) As RectangleF
            Dim a As PointF = PointAt(frac1, cross1)
            Dim b As PointF = PointAt(frac2, cross2)
            Return RectangleF.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y))
        End Function

        Private Function NeedleArea(ByVal scale As LinearScale, ByVal n As LinearNeedle) As RectangleF
            Dim f As Double = ScaleMath.Fraction(n.Value, scale.MinValue, scale.MaxValue)
            If Double.IsNaN(f) Then Return RectangleF.Empty
            Dim half As Double = Math.Max(1.5, n.Width * CrossLength / 2) / AxisLength
            Return Area(f - half, f + half, n.Inner, n.Outer)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each scale As LinearScale In m_Scales.ToArray()
                Dim min As Double = scale.MinValue
                Dim max As Double = scale.MaxValue
                For Each band As Band In scale.Bands.ToArray()
                    Dim f1 As Double = ScaleMath.Fraction(band.StartValue, min, max)
                    Dim f2 As Double = ScaleMath.Fraction(band.StopValue, min, max)
                    If Double.IsNaN(f1) OrElse Double.IsNaN(f2) OrElse f2 <= f1 Then Continue For
                    Using b As New SolidBrush(band.BackColor)
                        g.FillRectangle(b, Area(f1, f2, band.Inner, band.Outer))
                    End Using
                Next
                Using pen As New Pen(ForeColor), text As New SolidBrush(ForeColor)
                    For Each tick As LinearTick In scale.Ticks.ToArray()
                        For Each v As Double In ScaleMath.TickValues(tick.StartValue, tick.StopValue, tick.Delta)
                            Dim f As Double = ScaleMath.Fraction(v, min, max)
                            If Double.IsNaN(f) OrElse v < min OrElse v > max Then Continue For
                            g.DrawLine(pen, PointAt(f, tick.Inner), PointAt(f, tick.Outer))
                            If tick.LabelVisible Then
                                Dim s As String = ScaleMath.Label(v)
                                Dim size As SizeF = g.MeasureString(s, Font)
                                Dim p As PointF = PointAt(f, tick.LabelPosition)
                                g.DrawString(s, Font, text, p.X - size.Width / 2, p.Y - size.Height / 2)
                            End If
                        Next
                    Next
                End Using
                For Each n As LinearNeedle In scale.Needles.ToArray()
                    Dim r As RectangleF = NeedleArea(scale, n)
                    If r.IsEmpty Then Continue For
                    Using b As New SolidBrush(n.BackColor), edge As New Pen(ForeColor)
                        g.FillRectangle(b, r)
                        g.DrawRectangle(edge, r.X, r.Y, r.Width, r.Height)
                    End Using
                Next
            Next
            Dim y As Single = Height
            For Each c As Caption In m_Captions.ToArray()
                If String.IsNullOrEmpty(c.Text) Then Continue For
                Dim size As SizeF = g.MeasureString(c.Text, Font)
                y -= size.Height
                Using b As New SolidBrush(c.Color)
                    g.DrawString(c.Text, Font, b, (Width - size.Width) / 2, y)
                End Using
            Next
        End Sub

        ''' <summary>The needle with MouseControl on under the point, or Nothing.</summary>
        Private Function NeedleAt(ByVal p As Point, ByRef owner As LinearScale) As LinearNeedle
            Dim found As LinearNeedle = Nothing
            For Each scale As LinearScale In m_Scales.ToArray()
                For Each n As LinearNeedle In scale.Needles.ToArray()
                    If Not n.MouseControl Then Continue For
                    Dim r As RectangleF = NeedleArea(scale, n)
                    If r.IsEmpty Then Continue For
                    r.Inflate(3, 3)
                    If r.Contains(p) Then
                        found = n
                        owner = scale
                    End If
                Next
            Next
            Return found
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then
                Dim scale As LinearScale = Nothing
                m_Dragged = NeedleAt(e.Location, scale)
                If m_Dragged IsNot Nothing Then Capture = True
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If m_Dragged Is Nothing Then Return
            Dim scale As LinearScale = TryCast(m_Dragged.OwnerPart?.OwnerPart, LinearScale)
            If scale Is Nothing OrElse Double.IsNaN(ScaleMath.Fraction(0, scale.MinValue, scale.MaxValue)) Then Return
            Dim along As Single = If(Vertical, Height - e.Y, e.X)
            Dim f As Double = Math.Max(0.0, Math.Min(1.0, (along - EdgeGap) / AxisLength))
            Dim v As Double = scale.MinValue + f * (scale.MaxValue - scale.MinValue)
            Dim inc As Double = m_Dragged.SnapIncrement
            If m_Dragged.Snap AndAlso inc > 0 AndAlso Not Double.IsInfinity(inc) Then
                v = Math.Round(v / inc) * inc
                If v > scale.MaxValue Then v -= inc
                If v < scale.MinValue Then v += inc
            End If
            If v <> m_Dragged.Value Then
                m_Dragged.Value = v
                RaiseEvent Change(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            m_Dragged = Nothing
            Capture = False
        End Sub
    End Class

    ''' <summary>The value range of a linear gauge and the bands, ticks and needles drawn on it.</summary>
    Public Class LinearScale
        Inherits GaugePart

        Private m_MinValue As Double
        Private m_MaxValue As Double = 100
        Private ReadOnly m_Bands As GaugeCollection(Of Band)
        Private ReadOnly m_Ticks As GaugeCollection(Of LinearTick)
        Private ReadOnly m_Needles As GaugeCollection(Of LinearNeedle)

        Public Sub New()
            m_Bands = New GaugeCollection(Of Band)(Me)
            m_Ticks = New GaugeCollection(Of LinearTick)(Me)
            m_Needles = New GaugeCollection(Of LinearNeedle)(Me)
        End Sub

        Public Property MinValue As Double
            Get
                Return m_MinValue
            End Get
            Set(ByVal value As Double)
                SetValue(m_MinValue, value)
            End Set
        End Property

        Public Property MaxValue As Double
            Get
                Return m_MaxValue
            End Get
            Set(ByVal value As Double)
                SetValue(m_MaxValue, value)
            End Set
        End Property

        Public ReadOnly Property Bands As GaugeCollection(Of Band)
            Get
                Return m_Bands
            End Get
        End Property

        ''' <summary>Item 0 holds the major ticks, item 1 the minor ones.</summary>
        Public ReadOnly Property Ticks As GaugeCollection(Of LinearTick)
            Get
                Return m_Ticks
            End Get
        End Property

        Public ReadOnly Property Needles As GaugeCollection(Of LinearNeedle)
            Get
                Return m_Needles
            End Get
        End Property
    End Class

    ''' <summary>A coloured stretch of the scale from StartValue to StopValue.</summary>
    Public Class Band
        Inherits GaugePart

        Private m_StartValue As Double
        Private m_StopValue As Double
        Private m_Inner As Single = 0.7
        Private m_Outer As Single = 0.9
        Private m_BackColor As Color = Color.Lime

        Public Property StartValue As Double
            Get
                Return m_StartValue
            End Get
            Set(ByVal value As Double)
                SetValue(m_StartValue, value)
            End Set
        End Property

        Public Property StopValue As Double
            Get
                Return m_StopValue
            End Get
            Set(ByVal value As Double)
                SetValue(m_StopValue, value)
            End Set
        End Property

        Public Property Inner As Single
            Get
                Return m_Inner
            End Get
            Set(ByVal value As Single)
                SetValue(m_Inner, value)
            End Set
        End Property

        Public Property Outer As Single
            Get
                Return m_Outer
            End Get
            Set(ByVal value As Single)
                SetValue(m_Outer, value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                SetValue(m_BackColor, value)
            End Set
        End Property
    End Class

    ''' <summary>Tick marks every Delta from StartValue to StopValue, with optional value labels.</summary>
    Public Class LinearTick
        Inherits GaugePart

        Private m_StartValue As Double
        Private m_StopValue As Double
        Private m_Delta As Single
        Private m_Inner As Single = 0.6
        Private m_Outer As Single = 0.7
        Private m_LabelPosition As Single = 0.4
        Private m_LabelVisible As Boolean

        Public Property StartValue As Double
            Get
                Return m_StartValue
            End Get
            Set(ByVal value As Double)
                SetValue(m_StartValue, value)
            End Set
        End Property

        Public Property StopValue As Double
            Get
                Return m_StopValue
            End Get
            Set(ByVal value As Double)
                SetValue(m_StopValue, value)
            End Set
        End Property

        Public Property Delta As Single
            Get
                Return m_Delta
            End Get
            Set(ByVal value As Single)
                SetValue(m_Delta, value)
            End Set
        End Property

        Public Property Inner As Single
            Get
                Return m_Inner
            End Get
            Set(ByVal value As Single)
                SetValue(m_Inner, value)
            End Set
        End Property

        Public Property Outer As Single
            Get
                Return m_Outer
            End Get
            Set(ByVal value As Single)
                SetValue(m_Outer, value)
            End Set
        End Property

        Public Property LabelPosition As Single
            Get
                Return m_LabelPosition
            End Get
            Set(ByVal value As Single)
                SetValue(m_LabelPosition, value)
            End Set
        End Property

        Public Property LabelVisible As Boolean
            Get
                Return m_LabelVisible
            End Get
            Set(ByVal value As Boolean)
                SetValue(m_LabelVisible, value)
            End Set
        End Property
    End Class

    ''' <summary>A needle at Value, from Inner to Outer across the bar; Width is its thickness as a
    ''' fraction of the bar's. With MouseControl on the user may drag it.</summary>
    Public Class LinearNeedle
        Inherits GaugePart

        Private m_Inner As Single
        Private m_Outer As Single = 0.5
        Private m_Width As Single = 0.05
        Private m_BackColor As Color = Color.Red
        Private m_Value As Double
        Private m_SnapIncrement As Double = 1
        Private m_Snap As Boolean
        Private m_MouseControl As Boolean

        Public Property Inner As Single
            Get
                Return m_Inner
            End Get
            Set(ByVal value As Single)
                SetValue(m_Inner, value)
            End Set
        End Property

        Public Property Outer As Single
            Get
                Return m_Outer
            End Get
            Set(ByVal value As Single)
                SetValue(m_Outer, value)
            End Set
        End Property

        Public Property Width As Single
            Get
                Return m_Width
            End Get
            Set(ByVal value As Single)
                SetValue(m_Width, value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                SetValue(m_BackColor, value)
            End Set
        End Property

        Public Property Value As Double
            Get
                Return m_Value
            End Get
            Set(ByVal value As Double)
                SetValue(m_Value, value)
            End Set
        End Property

        Public Property SnapIncrement As Double
            Get
                Return m_SnapIncrement
            End Get
            Set(ByVal value As Double)
                SetValue(m_SnapIncrement, value)
            End Set
        End Property

        Public Property Snap As Boolean
            Get
                Return m_Snap
            End Get
            Set(ByVal value As Boolean)
                SetValue(m_Snap, value)
            End Set
        End Property

        Public Property MouseControl As Boolean
            Get
                Return m_MouseControl
            End Get
            Set(ByVal value As Boolean)
                SetValue(m_MouseControl, value)
            End Set
        End Property
    End Class

End Namespace
