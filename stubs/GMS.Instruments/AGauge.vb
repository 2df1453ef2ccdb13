' Stands in for the third-party gauge library GMS.Instruments (namespace AGauge): a plain dial gauge
' painted from the values EzConfig sets, holding only what EzConfig calls.

Imports GMS.Instruments.Common

Namespace GMS.Instruments.AGauge

    ''' <summary>
    ''' A round dial. The scale sweeps 270 degrees clockwise from the lower left (MinValue) to the
    ''' lower right (MaxValue); radii are fractions of the dial's radius.
    ''' </summary>
    Public Class AGauge
        Inherits Control

        Private Const StartAngle As Single = 135
        Private Const SweepAngle As Single = 270
        Private ReadOnly m_Scales As GaugeCollection(Of AngularScale)
        Private ReadOnly m_Captions As GaugeCollection(Of Caption)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Black
            ForeColor = Color.White
            m_Scales = New GaugeCollection(Of AngularScale)(Me)
            m_Captions = New GaugeCollection(Of Caption)(Me)
        End Sub

        Public ReadOnly Property Scales As GaugeCollection(Of AngularScale)
            Get
                Return m_Scales
            End Get
        End Property

        Public ReadOnly Property Captions As GaugeCollection(Of Caption)
            Get
                Return m_Captions
            End Get
        End Property

        Private Function Circle(ByVal c As PointF, ByVal r As Single) As RectangleF
            Return New RectangleF(c.X - r, c.Y - r, 2 * r, 2 * r)
        End Function

        Private Function PointAt(ByVal c As PointF, ByVal frac As Double, ByVal r As Single) As PointF
            Dim a As Double = (StartAngle + SweepAngle * frac) * Math.PI / 180
            Return New PointF(CSng(c.X + r * Math.Cos(a)), CSng(c.Y + r * Math.Sin(a)))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim c As New PointF(Width / 2.0F, Height / 2.0F)
            Dim radius As Single = Math.Max(1.0F, Math.Min(Width, Height) / 2.0F - 2)
            For Each scale As AngularScale In m_Scales.ToArray()
                Dim min As Double = scale.MinValue
                Dim max As Double = scale.MaxValue
                For Each a As Annular In scale.Annulars.ToArray()
                    Dim f1 As Double = ScaleMath.Fraction(a.StartValue, min, max)
                    Dim f2 As Double = ScaleMath.Fraction(a.StopValue, min, max)
                    If Double.IsNaN(f1) OrElse Double.IsNaN(f2) OrElse f2 <= f1 Then Continue For
                    Dim rOut As Single = Math.Max(a.InnerRadius, a.OuterRadius) * radius
                    Dim rIn As Single = Math.Min(a.InnerRadius, a.OuterRadius) * radius
                    If rOut <= 0 Then Continue For
                    Dim a1 As Single = CSng(StartAngle + SweepAngle * f1)
                    Dim sweep As Single = CSng(SweepAngle * (f2 - f1))
                    Using path As New GraphicsPath(), b As New SolidBrush(a.BackColor)
                        path.AddArc(Circle(c, rOut), a1, sweep)
                        If rIn > 0 Then
                            path.AddArc(Circle(c, rIn), a1 + sweep, -sweep)
                        Else
                            path.AddLine(PointAt(c, f2, rOut), c)
                        End If
                        path.CloseFigure()
                        g.FillPath(b, path)
                    End Using
                Next
                Using pen As New Pen(ForeColor), text As New SolidBrush(ForeColor)
                    Dim ticks As AngularTick() = scale.Ticks.ToArray()
                    For i As Integer = 0 To ticks.Length - 1
                        ' The first tick set holds the major ticks: longer, and labelled.
                        Dim inner As Single = If(i = 0, 0.62F, 0.7F) * radius
                        For Each v As Double In ScaleMath.TickValues(ticks(i).StartValue, ticks(i).StopValue, ticks(i).Delta)
                            Dim f As Double = ScaleMath.Fraction(v, min, max)
                            If Double.IsNaN(f) OrElse v < min OrElse v > max Then Continue For
                            g.DrawLine(pen, PointAt(c, f, inner), PointAt(c, f, 0.78F * radius))
                            If i = 0 Then
                                Dim s As String = ScaleMath.Label(v)
                                Dim size As SizeF = g.MeasureString(s, Font)
                                Dim p As PointF = PointAt(c, f, 0.48F * radius)
                                g.DrawString(s, Font, text, p.X - size.Width / 2, p.Y - size.Height / 2)
                            End If
                        Next
                    Next
                End Using
                Using pen As New Pen(ForeColor, 3)
                    For Each n As Needle In scale.Needles.ToArray()
                        Dim f As Double = ScaleMath.Fraction(n.Value, min, max)
                        If Double.IsNaN(f) Then Continue For
                        g.DrawLine(pen, c, PointAt(c, f, 0.85F * radius))
                    Next
                End Using
            Next
            Dim y As Single = c.Y + radius * 0.3F
            For Each cap As Caption In m_Captions.ToArray()
                If String.IsNullOrEmpty(cap.Text) Then Continue For
                Dim size As SizeF = g.MeasureString(cap.Text, Font)
                Using b As New SolidBrush(cap.Color)
                    g.DrawString(cap.Text, Font, b, c.X - size.Width / 2, y)
                End Using
                y += size.Height
            Next
        End Sub
    End Class

    ''' <summary>The value range of a dial and the annulars, ticks and needles drawn on it.</summary>
    Public Class AngularScale
        Inherits GaugePart

        Private m_MinValue As Double
        Private m_MaxValue As Double = 100
        Private ReadOnly m_Annulars As GaugeCollection(Of Annular)
        Private ReadOnly m_Ticks As GaugeCollection(Of AngularTick)
        Private ReadOnly m_Needles As GaugeCollection(Of Needle)

        Public Sub New()
            m_Annulars = New GaugeCollection(Of Annular)(Me)
            m_Ticks = New GaugeCollection(Of AngularTick)(Me)
            m_Needles = New GaugeCollection(Of Needle)(Me)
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

        Public ReadOnly Property Annulars As GaugeCollection(Of Annular)
            Get
                Return m_Annulars
            End Get
        End Property

        ''' <summary>Item 0 holds the major ticks, item 1 the minor ones.</summary>
        Public ReadOnly Property Ticks As GaugeCollection(Of AngularTick)
            Get
                Return m_Ticks
            End Get
        End Property

        Public ReadOnly Property Needles As GaugeCollection(Of Needle)
            Get
                Return m_Needles
            End Get
        End Property
    End Class

    ''' <summary>The dial's pointer at Value.</summary>
    Public Class Needle
        Inherits GaugePart

        Private m_Value As Double

        Public Property Value As Double
            Get
                Return m_Value
            End Get
            Set(ByVal value As Double)
                SetValue(m_Value, value)
            End Set
        End Property
    End Class

End Namespace
