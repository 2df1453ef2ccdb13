''' <summary>
''' Pairs one gauge's DisplayCfgData with its LimitData ranges and a label, derives its display flag
''' bits and alarm requirements, and renders it as text. Each constructor that takes data ends in
''' SetFlags, which fills in a missing limit from EDM.Limits, runs the high and low alarm checks,
''' then, for non-turbine units, rebuilds the flag byte kept in the config's dp_loc from the limit
''' index. ToString and Description share the same repair logic, so reading either can rewrite
''' limits and colors in place. The Label, DataIndex and DisplayIndex setters raise
''' EDM.DisplayChanged only when the value actually changes.
''' </summary>
<Serializable()> Public Class Gauge
    Private m_DispCfg As DisplayCfgData
    Private m_limit As LimitData
    Private m_Label As String
    Private m_HighAlarmReqd As Boolean
    Private m_LowAlarmReqd As Boolean
    ''' <summary>
    ''' Set only by SetFlags from EDM.Cfg.Turbine_EDM; when true, the alarm checks and the flag
    ''' rebuild are skipped.
    ''' </summary>
    Private m_Turbine As Boolean = False

    Public Sub New()
    End Sub

    Public Sub New(ByVal data_idx As Byte, _
                    ByVal limit_idx As Byte, _
                    ByRef limit As LimitData, _
                    ByVal name As String, _
                    ByVal dp As Short, _
                    ByVal c0 As String, _
                    ByVal c1 As String, _
                    ByVal c2 As String, _
                    ByVal c3 As String, _
                    ByVal c4 As String, _
                    ByVal c5 As String, _
                    ByVal units As String)

        ' Failures are logged and swallowed; if the config could not be built, m_DispCfg stays
        ' Nothing and DataIndex and DisplayIndex read back &HFF.
        Try
            m_Label = name
            m_limit = limit
            m_DispCfg = New DisplayCfgData(data_idx, limit_idx, name, dp, c0, c1, c2, c3, c4, c5, units)
            SetFlags(dp)
        Catch ex As Exception
            DbgOut("Error creating new gauge!" & vbCr & ex.ToString)
        End Try
    End Sub

    Public Sub New(ByVal data_idx As Byte, _
                    ByVal limit_idx As Byte, _
                    ByRef limit As LimitData, _
                    ByVal name As String, _
                    ByVal dp As Short, _
                    ByVal colors() As Byte, _
                    ByVal units As String)

        Try
            m_Label = name
            m_limit = limit
            ' CByte throws for a dp outside 0 to 255, which lands in the Catch below.
            m_DispCfg = New DisplayCfgData(data_idx, limit_idx, CByte(dp), colors, units)
            SetFlags(dp)

        Catch ex As Exception
            DbgOut("Error creating new gauge!" & vbCr & ex.ToString)
        End Try
    End Sub

    Public Sub New(ByVal DispCfg As DisplayCfgData, ByRef limit As LimitData, ByVal name As String)
        Try
            m_Label = name
            m_limit = limit
            m_DispCfg = DispCfg
            ' The caller's config object is kept, not copied, so SetFlags rewrites that object's
            ' dp_loc.
            SetFlags(DispCfg.dp_loc)
        Catch ex As Exception
            DbgOut("Error creating new gauge!" & vbCr & ex.ToString)
        End Try
    End Sub
    Public Sub New(ByVal from As Gauge)
        Try
            ' Shares from's config object, so the flag changes SetFlags makes below also show in
            ' from; m_limit is not copied and is looked up again from EDM.Limits.
            m_DispCfg = from.DispCfg
            ' With the config shared, this finds the value unchanged and does not raise
            ' DisplayChanged.
            Me.DisplayIndex = from.DisplayIndex
            Me.m_Label = from.Label
            SetFlags(from.m_DispCfg.dp_loc)
        Catch ex As Exception
            DbgOut("Error creating new gauge!" & vbCr & ex.ToString)
        End Try
    End Sub
    Private Sub SetFlags(ByVal dp As Integer)
        ' Starting flags keep only bit 0 of the current dp_loc, so the decimal place choice
        ' survives unless a case below overrides it.
        Dim flags As Integer = (m_DispCfg.dp_loc And 1)

        Try
            If EDM.Cfg.Turbine_EDM Then m_Turbine = True
        Catch
        End Try

        If m_limit Is Nothing Then
            Try
                m_limit = EDM.Limits(m_DispCfg.limit_idx)
            Catch
                ' With no limit to go on, dp_loc and both alarm flags are left as they were.
                Exit Sub
            End Try
        End If

        ' These run after the turbine check and the limit lookup above, so they also see a limit
        ' looked up for a gauge built without one.
        SetHiLimitReqd()
        SetLoLimitReqd()

        ' Turbine gauges keep dp_loc exactly as given, including any bits above bit 0.
        If m_Turbine Then
            ' Don't set gauge specific flags for turbine
            Exit Sub
        End If

        ' Bits match those ToString reports: 1 decimal place, 2 gauge direction, 4 center zero, 8
        ' zero floor, 16 upper blink, 32 low blink, 64 ENGTEMP, 128 AIRTEMP. Limit indices not
        ' listed keep only bit 0.
        Select Case m_DispCfg.limit_idx
            Case 0
                Try
                    ' A second range value of 0 makes the flags exactly 20 (center zero and upper
                    ' blink), dropping the decimal bit; otherwise a negative first value adds 20
                    ' and a non-negative one adds 24 (zero floor and upper blink).
                    If m_limit.RangeData(1) = 0 Then
                        flags = 20
                    Else
                        If m_limit.RangeData(0) < 0 Then
                            flags = flags Or 20
                        Else
                            flags = flags Or 24
                        End If
                    End If
                Catch
                    flags = flags Or 20
                End Try

            Case 1
                ' &H39 adds low blink, upper blink, zero floor and the decimal bit.
                flags = flags Or &H39

            Case 2, 3, 6, 9, 20
                flags = flags Or &H50

            Case 4, 5
                ' 80 decimal equals &H50, the same ENGTEMP and upper blink bits as the case above.
                flags = flags Or 80

            Case 7
                ' + binds tighter than Or, so this is flags Or &H50, again ENGTEMP plus upper
                ' blink.
                flags = flags Or &H40 + &H10

            Case 8
                ' &H58: ENGTEMP, upper blink and zero floor.
                flags = flags Or &H40 + &H18

            Case 10
                flags = flags Or 8

            Case 14
                ' From version 107 the decimal bit is forced on; with low blink added, an older
                ' unit starting with bit 0 clear ends at &H38.
                If EDM.Version >= 107 Then
                    flags = flags Or &H19
                Else
                    flags = flags Or &H18
                End If
                flags = flags Or &H20 ' Low Blink

            Case 19
                flags = flags Or &H18

            Case 11
                flags = flags Or &H90

            Case 15
                flags = flags Or &H80   ' AIRTEMP

            Case 12, 13
                Try
                    ' units_idx 0 adds the decimal bit; other values leave bit 0 as it was; if the
                    ' config cannot be read, only zero floor and decimal (9) are added.
                    If EDM.Cfg.units_idx = 0 Then
                        flags = flags Or &H29
                    Else
                        flags = flags Or &H28
                    End If
                Catch ex As Exception
                    flags = flags Or 9
                End Try

            Case 23
                flags = flags Or 9

            Case 16
                ' 112 is &H70: ENGTEMP, low blink and upper blink.
                flags = flags Or 112

            Case 17
                flags = flags Or 48

            Case 18, 25
                Try
                    ' Low blink always; the decimal bit is added for units_idx 0 or when the
                    ' config cannot be read.
                    If EDM.Cfg.units_idx = 0 Then
                        flags = flags Or &H21
                    Else
                        flags = flags Or &H20
                    End If
                Catch ex As Exception
                    flags = flags Or &H21
                End Try
            Case 21, 24
                Try
                    If EDM.Cfg.units_idx = 0 Then
                        flags = flags Or 1
                    Else
                        ' Clears only the decimal bit; for units_idx 0, or an unreadable config,
                        ' the bit is set instead.
                        flags = flags And (&HFFFE)
                    End If
                Catch ex As Exception
                    flags = flags Or 1
                End Try


            Case 22
                flags = flags Or &H20
                Try
                    ' Models below 930 also get the decimal bit; a failed model lookup adds only
                    ' low blink.
                    If EDM.ModelNumber < 930 Then
                        flags = flags Or &H1
                    End If
                Catch
                End Try

        End Select
        ' Every case keeps flags at or below &H90, so the value fits the byte.
        m_DispCfg.dp_loc = flags
    End Sub

    Private Function ColorName(ByVal index As Byte) As String
        ' Only &HC0 to &HC5 have names; the repair loops in ToString and Description force other
        ' codes to &HC0, Clear.
        Select Case index
            Case &HC0
                Return ("Clear")
            Case &HC1
                Return ("Green")
            Case &HC2
                Return ("Yellow")
            Case &HC3
                Return ("Red")
            Case &HC4
                Return ("White")
            Case &HC5
                Return ("Blue")
            Case Else
                Return ("INVALID COLOR")
        End Select
    End Function

    Public Overrides Function ToString() As String
        Dim str As String = ""
        Dim short_buffer As Short
        Dim i As Integer

        Try
            ' Loads the limit lazily; if that fails too, the first m_limit access below throws and
            ' the Catch returns the text built so far.
            If m_limit Is Nothing Then m_limit = EDM.Limits(m_DispCfg.limit_idx)
        Catch
            ' Nothing to do but return str
        End Try

        Try
            str = m_Label
            If ((EDM.Cfg.IsPrimary) And (PrimaryValue(m_DispCfg.data_idx))) Then str &= "(Primary)"
            str &= vbCr & "Data Index =  " & m_DispCfg.data_idx & " | "
            str &= "Limit Index =  " & m_DispCfg.limit_idx & " | "
            str &= "Decimal Places =  " & (m_DispCfg.dp_loc And 1)

            ' Check a couple things that have been weird in the past
            If (m_DispCfg.dp_loc And 128) <> 0 Then str &= vbCr & "AIRTEMP flag set"
            If (m_DispCfg.dp_loc And 4) <> 0 Then str &= vbCr & "Center Zero flag set"
            If (m_DispCfg.dp_loc And 64) <> 0 Then str &= vbCr & "ENGTEMP flag set"
            If (m_DispCfg.dp_loc And 2) <> 0 Then str &= vbCr & "Gauge Direction flag set"
            If (m_DispCfg.dp_loc And 32) <> 0 Then str &= vbCr & "Low Blink flag set"
            If (m_DispCfg.dp_loc And 16) <> 0 Then str &= vbCr & "Upper Blink flag set"
            If (m_DispCfg.dp_loc And 8) <> 0 Then str &= vbCr & "Zero Floor flag set"
            str &= vbCr

            ' Do some data validity testing here
            If m_limit.RangeCnt < 2 Or m_limit.RangeCnt > 6 Then
                str &= "RANGE COUNT ERROR - Forcing to 0 - 100" & vbCr
                m_limit.RangeCnt = 2
                m_limit(0) = 0
                m_limit(1) = 100
            End If
            For i = 0 To m_limit.RangeCnt - 2
                ' An out-of-order pair is swapped and i set to -1 so Next restarts at 0; e.g. 50,
                ' 20, 80 becomes 20, 50, 80 after one swap and a clean pass, with one message per
                ' swap.
                If m_limit(i) > m_limit(i + 1) Then
                    short_buffer = m_limit(i + 1)
                    m_limit(i + 1) = m_limit(i)
                    m_limit(i) = short_buffer
                    str &= "RANGE DATA ERROR - Sorting" & vbCr
                    i = -1
                End If
            Next
            ' There are RangeCnt - 1 color bands, one between each pair of limits, so at most
            ' colors(0) to colors(4) are checked.
            For i = 0 To m_limit.RangeCnt - 2
                Select Case m_DispCfg.colors(i)
                    Case &HC0 To &HC5
                        ' Nothing to do here
                    Case Else
                        str &= "INVALID COLOR - Forcing clear"
                        m_DispCfg.colors(i) = &HC0
                End Select
            Next

            str &= "Limits & Color Bands: "
            For i = 0 To m_limit.RangeCnt - 1
                ' With the decimal bit set, stored values are tenths: 125 prints as 12.5.
                If (m_DispCfg.dp_loc And 1) > 0 Then
                    str &= (m_limit(i) / 10).ToString
                Else
                    str &= m_limit(i).ToString
                End If

                If i < m_limit.RangeCnt - 1 Then
                    str &= " <" & ColorName(m_DispCfg.colors(i)) & "> "
                End If
            Next
            str &= vbCr

            ' So somebody can actually see the limits!
            If (My.Settings.DebugLevel And &H400) <> 0 Then
                str &= m_limit.RangeCnt.ToString & ", "
                str &= m_limit.RangeData(0).ToString & ", "
                str &= m_limit.RangeData(1).ToString & ", "
                str &= m_limit.RangeData(2).ToString & ", "
                str &= m_limit.RangeData(3).ToString & ", "
                str &= m_limit.RangeData(4).ToString & ", "
                str &= m_limit.RangeData(5).ToString & vbCr
            End If
            str &= "Units = "
            For i = 0 To 7
                ' Zero bytes are skipped rather than ending the text, so padding spaces print but
                ' zeros do not.
                If m_DispCfg.units(i) > 0 Then str &= Chr(m_DispCfg.units(i))
            Next
            str &= vbCr
            str &= "-----------------------------------------------"
        Catch
            ' Nothing to do here but return
        End Try
        Return str
    End Function

    Public Property Label() As String
        Get
            Return (m_Label)
        End Get

        Set(ByVal value As String)
            If m_Label <> value Then
                m_Label = value
                EDM.DisplayChanged = True
            End If
        End Set
    End Property

    Public Property DispCfg() As DisplayCfgData
        Get
            Return (m_DispCfg)
        End Get
        Set(ByVal value As DisplayCfgData)
            ' Does not re-run SetFlags or the alarm checks; a config without a label takes the
            ' gauge's label, and only that case raises DisplayChanged.
            m_DispCfg = value
            If m_DispCfg.label Is Nothing Then
                m_DispCfg.label = m_Label
                EDM.DisplayChanged = True
            End If
        End Set
    End Property

    Public Property DataIndex() As Byte
        Get
            Try
                Return (m_DispCfg.data_idx)
            Catch
                ' &HFF marks a gauge whose config was never built.
                Return (&HFF)
            End Try
        End Get
        Set(ByVal value As Byte)
            Try
                ' Changing the data index does not recompute the alarm requirements that depend on
                ' it.
                If m_DispCfg.data_idx <> value Then
                    m_DispCfg.data_idx = value
                    EDM.DisplayChanged = True
                End If
            Catch
            End Try
        End Set
    End Property

    Public Property DisplayIndex() As Byte
        Get
            Try
                Return (m_DispCfg.display_idx)
            Catch
                Return (&HFF)
            End Try
        End Get
        Set(ByVal value As Byte)
            Try
                If m_DispCfg.display_idx <> value Then
                    m_DispCfg.display_idx = value
                    EDM.DisplayChanged = True
                End If
            Catch
            End Try
        End Set
    End Property

    Public Property LowAlarmReqd() As Boolean
        Get
            Return (m_LowAlarmReqd)
        End Get
        Set(ByVal value As Boolean)
            m_LowAlarmReqd = value
        End Set
    End Property

    Public Property HighAlarmReqd() As Boolean
        Get
            Return m_HighAlarmReqd
        End Get
        Set(ByVal value As Boolean)
            m_HighAlarmReqd = value
        End Set
    End Property

    Public ReadOnly Property Description() As String
        Get
            ' Same repairs as ToString, with CRLF breaks and no flag listing; limit index 10 skips
            ' validation and band output, and index 15 passes each limit through F_to_C before
            ' printing.
            Dim str As String = ""
            Dim i As Integer
            Dim short_buffer As Short
            Dim temp_int As Integer
            Dim Fahrenheit As Boolean = False

            Try
                If m_limit Is Nothing Then m_limit = EDM.Limits(m_DispCfg.limit_idx)
            Catch
                ' Nothing to do but return str
            End Try

            Try
                str = m_Label
                If ((EDM.Cfg.IsPrimary) And (PrimaryValue(m_DispCfg.data_idx))) Then str &= "(Primary)"
                str &= vbCrLf

                If m_DispCfg.limit_idx = 15 Then
                    Fahrenheit = True
                End If

                If m_DispCfg.limit_idx <> 10 Then
                    ' Do some data validity testing here
                    If m_limit.RangeCnt < 2 Or m_limit.RangeCnt > 6 Then
                        str &= "RANGE COUNT ERROR - Forcing to 0 - 100" & vbCrLf
                        m_limit.RangeCnt = 2
                        m_limit(0) = 0
                        m_limit(1) = 100
                    End If
                    For i = 0 To m_limit.RangeCnt - 2
                        If m_limit(i) > m_limit(i + 1) Then
                            short_buffer = m_limit(i + 1)
                            m_limit(i + 1) = m_limit(i)
                            m_limit(i) = short_buffer
                            str &= "RANGE DATA ERROR - Sorting" & vbCrLf
                            i = -1
                        End If
                    Next
                    For i = 0 To m_limit.RangeCnt - 2
                        Select Case m_DispCfg.colors(i)
                            Case &HC0 To &HC5
                                ' Nothing to do here
                            Case Else
                                str &= "INVALID COLOR - Forcing clear"
                                m_DispCfg.colors(i) = &HC0
                        End Select
                    Next
                    str &= "Color Band Information:" & vbCrLf

                    str &= "   "
                    For i = 0 To m_limit.RangeCnt - 1
                        temp_int = m_limit(i)
                        If Fahrenheit Then
                            temp_int = F_to_C(temp_int)
                        End If
                        If (m_DispCfg.dp_loc And 1) > 0 Then
                            str &= (temp_int / 10).ToString
                        Else
                            str &= temp_int.ToString
                        End If

                        If i < m_limit.RangeCnt - 1 Then
                            str &= " <" & ColorName(m_DispCfg.colors(i)) & "> "
                        End If
                    Next
                    str &= vbCrLf
                End If
                str &= "Units = "
                For i = 0 To 7
                    If m_DispCfg.units(i) > 0 Then str &= Chr(m_DispCfg.units(i))
                Next
                str &= vbCrLf
            Catch
                ' Nothing to do here but return
            End Try
            Return str
        End Get
    End Property

    ''' <summary>
    ''' Only ever sets HighAlarmReqd to True, so False means no rule matched or the check failed.
    ''' </summary>
    Private Sub SetHiLimitReqd()
        Try
            If m_Turbine Then Exit Sub
            ' Can't use this method in a turbine EDM
            Select Case m_DispCfg.data_idx
                ' Empty cases fall through to the color test below; data indices 0, 1, 3, 9, 10,
                ' 18, 24, 26, 27, 29 and 30 are checked.
                Case &H0, &H1, &H3, &H9, &HA, &H12
                Case &H18, &H1A, &H1B, &H1D, &H1E
                Case Else
                    Return
            End Select
            ' The top band sits between the last two limits: with RangeCnt 4 this reads colors(2),
            ' and &HC3 is Red. A RangeCnt below 2 gives a negative index, whose exception is
            ' swallowed.
            If Not DispCfg.colors(m_limit.RangeCnt - 2) = &HC3 Then Return
            HighAlarmReqd = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Only ever sets the flag; data indices 1, 18, 26, 27, 28 and 32 need a low alarm regardless
    ''' of colors or limits.
    ''' </summary>
    Private Sub SetLoLimitReqd()
        Try
            If m_Turbine Then Exit Sub
            Select Case m_DispCfg.data_idx
                Case 1, 18, 28, 32
                    m_LowAlarmReqd = True
                Case &H1A, &H1B
                    m_LowAlarmReqd = True
            End Select
        Catch
        End Try
    End Sub

End Class
