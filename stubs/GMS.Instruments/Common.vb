' Stands in for the third-party gauge library GMS.Instruments (namespace Common): the parts shared by
' the linear and angular gauges, holding only what EzConfig calls.

Namespace GMS.Instruments.Common

    ''' <summary>
    ''' A part of a gauge (scale, band, tick, needle, caption, collection). It knows the part or gauge
    ''' that holds it, so that a change to any of its values repaints the gauge.
    ''' </summary>
    Public MustInherit Class GaugePart
        Inherits System.ComponentModel.Component

        Friend OwnerPart As GaugePart
        Friend OwnerGauge As Control

        ''' <summary>The gauge this part is drawn on, or Nothing while it is on none.</summary>
        Friend ReadOnly Property Gauge As Control
            Get
                If OwnerGauge IsNot Nothing Then Return OwnerGauge
                If OwnerPart IsNot Nothing Then Return OwnerPart.Gauge
                Return Nothing
            End Get
        End Property

        Friend Sub Repaint()
            Dim g As Control = Gauge
            If g IsNot Nothing Then g.Invalidate()
        End Sub

        Protected Sub SetValue(Of T)(ByRef field As T, ByVal value As T)
            field = value
            Repaint()
        End Sub
    End Class

    ''' <summary>The parts of one kind held by a gauge or a scale.</summary>
    Public Class GaugeCollection(Of T As GaugePart)
        Inherits GaugePart

        Private ReadOnly m_Items As New List(Of T)

        Friend Sub New(ByVal owner As Control)
            OwnerGauge = owner
        End Sub

        Friend Sub New(ByVal owner As GaugePart)
            OwnerPart = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                Return m_Items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Sub Add(ByVal part As T)
            part.OwnerPart = Me
            m_Items.Add(part)
            Repaint()
        End Sub

        Public Sub RemoveAll()
            For Each part As T In m_Items
                part.OwnerPart = Nothing
            Next
            m_Items.Clear()
            Repaint()
        End Sub

        Friend Function ToArray() As T()
            Return m_Items.ToArray()
        End Function
    End Class

    ''' <summary>A line of text drawn on the gauge face.</summary>
    Public Class Caption
        Inherits GaugePart

        Private m_Text As String = ""
        Private m_Color As System.Drawing.Color = System.Drawing.Color.White

        Public Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                SetValue(m_Text, value)
            End Set
        End Property

        Public Property Color As System.Drawing.Color
            Get
                Return m_Color
            End Get
            Set(ByVal value As System.Drawing.Color)
                SetValue(m_Color, value)
            End Set
        End Property
    End Class

    ''' <summary>A coloured area of the gauge face.</summary>
    Public Class Shape
        Inherits GaugePart

        Private m_BackColor As Color = Color.LimeGreen

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                SetValue(m_BackColor, value)
            End Set
        End Property
    End Class

    ''' <summary>A ring segment of an angular scale from StartValue to StopValue, between two radii
    ''' given as fractions of the dial radius.</summary>
    Public Class Annular
        Inherits Shape

        Private m_StartValue As Double
        Private m_StopValue As Double
        Private m_InnerRadius As Single = 0.8
        Private m_OuterRadius As Single = 0.9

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

        Public Property InnerRadius As Single
            Get
                Return m_InnerRadius
            End Get
            Set(ByVal value As Single)
                SetValue(m_InnerRadius, value)
            End Set
        End Property

        Public Property OuterRadius As Single
            Get
                Return m_OuterRadius
            End Get
            Set(ByVal value As Single)
                SetValue(m_OuterRadius, value)
            End Set
        End Property
    End Class

    ''' <summary>Tick marks of an angular scale every Delta from StartValue to StopValue.</summary>
    Public Class AngularTick
        Inherits GaugePart

        Private m_StartValue As Double
        Private m_StopValue As Double
        Private m_Delta As Single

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
    End Class

    ''' <summary>Declared by the display page; it holds nothing that the program uses.</summary>
    Public Class ImageCollection
        Inherits System.ComponentModel.Component
    End Class

    ''' <summary>Scale arithmetic shared by the two gauges' painting.</summary>
    Friend Module ScaleMath
        Public Const MaxTicks As Integer = 500

        ''' <summary>Where v lies on the range min..max, as a fraction limited to 0..1, or NaN when
        ''' the range or the value cannot be drawn.</summary>
        Public Function Fraction(ByVal v As Double, ByVal min As Double, ByVal max As Double) As Double
            If Double.IsNaN(v) OrElse Double.IsNaN(min) OrElse Double.IsNaN(max) Then Return Double.NaN
            If Double.IsInfinity(min) OrElse Double.IsInfinity(max) OrElse max <= min Then Return Double.NaN
            Return Math.Max(0.0, Math.Min(1.0, (v - min) / (max - min)))
        End Function

        ''' <summary>The tick values every delta from start to stop, none when delta is 0, negative or
        ''' not finite, and at most MaxTicks.</summary>
        Public Function TickValues(ByVal start As Double, ByVal [stop] As Double, ByVal delta As Double) As List(Of Double)
            Dim values As New List(Of Double)
            If Not (delta > 0) OrElse Double.IsInfinity(delta) Then Return values
            If Double.IsNaN(start) OrElse Double.IsInfinity(start) OrElse Double.IsNaN([stop]) OrElse Double.IsInfinity([stop]) Then Return values
            Dim i As Integer = 0
            Do While i < MaxTicks
                Dim v As Double = start + i * delta
                If v > [stop] + delta * 0.000001 Then Exit Do
                values.Add(v)
                i += 1
            Loop
            Return values
        End Function

        Public Function Label(ByVal v As Double) As String
            Return Math.Round(v, 6).ToString("0.##")
        End Function
    End Module

End Namespace
