''' <summary>
''' Picks tick step sizes for gauge scales and adjusts gauge limits so the span is a whole number of
''' ticks. ChooseStepSize maps a gauge type and span to a step. create_integral_limits takes such a
''' step in favored_major, doubles it until the tick count fits the type's limit, rewrites the
''' limits through ByRef and hands back the label count in favored_major. RoundUp supplies rounding
''' to a step multiple.
''' </summary>
Module ScaleUtils

    Public Enum GAUGE_TYPE
        [RPM] = 0
        [MAP]
        [OAT]
        [BAT]
        [OTHER]
    End Enum

    ''' <summary>
    ''' The span is rounded to an integer first; OAT always returns 25 in Fahrenheit and 10
    ''' otherwise, and RPM uses its own ladder, so a span of 2700 gives 500.
    ''' </summary>
    Public Function ChooseStepSize(ByVal Max As Double, ByVal Min As Double, ByVal Type As GAUGE_TYPE, Optional ByVal OAT_In_F As Boolean = True) As Integer
        Dim tempRange As Integer = CInt(Math.Abs(Max - Min))

        If Type = GAUGE_TYPE.OAT Then
            Return IIf(OAT_In_F = True, 25, 10)
        ElseIf Type = GAUGE_TYPE.RPM Then
            If tempRange > 2499 Then
                Return 500
            ElseIf tempRange > 1000 Then
                Return 200
            Else
                Return 100
            End If
        End If

        If tempRange > 999 Then
            Return 250
        ElseIf tempRange > 499 Then
            Return 200
        ElseIf tempRange > 250 Then
            Return 100
        ElseIf tempRange > 99 Then
            Return 25
        ElseIf tempRange > 59 Then
            Return 20
        ElseIf (Type <> GAUGE_TYPE.BAT) AndAlso tempRange > 9 Then
            Return 5
        Else
            If tempRange > 5 Then
                Return 2
            Else
                Return 1
            End If
        End If
    End Function
    ''' <summary>
    ''' Rounds toward the next multiple of step_size, so 2730 with 100 gives 2800; step_size must be
    ''' nonzero.
    ''' </summary>
    Private Function RoundUp(ByVal value As Integer, ByVal step_size As Integer) As Integer
        Dim i As Integer
        i = IIf(value Mod step_size <> 0, (value \ step_size) + 1, value \ step_size)
        Return i * step_size
    End Function
    Public Function create_integral_limits(ByRef MaxVal As Double, ByRef MinVal As Double, ByRef GaugeName As String, ByRef favored_major As Integer, ByVal Type As GAUGE_TYPE) As Boolean
        Dim fract As Double
        Dim needs_rounding As Boolean = False
        Dim majors As Integer
        Dim new_val As Double
        Dim nom_max_majors As Integer
        Dim Range As Integer = CInt(Math.Abs(MaxVal - MinVal))
        Dim Mod_Market_Val As Integer
        needs_rounding = ((Range Mod favored_major <> 0))
        nom_max_majors = 9
        Mod_Market_Val = favored_major
        create_integral_limits = False
        If Type = GAUGE_TYPE.MAP Or Type = GAUGE_TYPE.RPM Then
            nom_max_majors = 10
        Else
            nom_max_majors = 5
        End If

        ' Doubles favored_major until the tick count fits: an RPM span of 2700 with step 200 gives
        ' 14 ticks, over 10, so the step becomes 400 and 7 ticks remain.
        Do
            majors = CInt(Range / favored_major)
            needs_rounding = ((Range Mod favored_major <> 0))

            'Handle rounding
            If needs_rounding Then
                fract = CDbl(Range / favored_major)
                If (fract - majors) > 0 Then
                    majors += 1  'round up
                End If
            End If

            If majors > nom_max_majors Then
                favored_major *= 2
            End If

        Loop While (majors > nom_max_majors)

        'Recalculate range
        If Range <> (majors * favored_major) Then
            Range = majors * favored_major
        End If

        ' From here favored_major returns the count of tick labels, so 7 spans give 8.
        favored_major = majors + 1 'includes 0

        Select Case Type
            Case GAUGE_TYPE.RPM, GAUGE_TYPE.MAP
                ' MaxVal rounds up to a multiple of the original step, not the doubled one, then
                ' MinVal sits one rounded span below it; 2700 becomes 2800 while a minimum of 0
                ' stays 0, and the function returns True.
                new_val = RoundUp(CInt(MaxVal), Mod_Market_Val)
                If new_val <> MaxVal Then
                    MaxVal = new_val
                    create_integral_limits = True
                End If
                new_val = MaxVal - Range
                If new_val <> MinVal Then
                    MinVal = MaxVal - Range
                    create_integral_limits = True
                End If
            Case GAUGE_TYPE.OAT
                new_val = RoundUp(CInt(MaxVal), 5)
                If new_val <> MaxVal Then
                    MaxVal = new_val
                    create_integral_limits = True
                End If
                new_val = MaxVal - Range
                If new_val <> MinVal Then
                    MinVal = new_val
                    create_integral_limits = True
                End If
            Case Else
                ' A zero minimum stays put and the maximum grows to cover the rounded span;
                ' otherwise the maximum stays and the minimum moves down.
                If MinVal = 0 Then
                    new_val = MinVal + Range
                    If new_val <> MaxVal Then
                        MaxVal = new_val
                        create_integral_limits = True
                    End If
                Else
                    new_val = MaxVal - Range
                    If new_val <> MinVal Then
                        MinVal = new_val
                        create_integral_limits = True
                    End If
                End If
        End Select
    End Function

End Module
