''' <summary>
''' A control made of a sensor-type combo box, a point-count up-down and five read-level buttons,
''' which passes user actions to its host through three events. Setting NumPts relabels the buttons
''' as fractions of full level and hides the ones above the point count. A change made in the
''' up-down raises NumPtsChanged and then runs the same relabelling through NumPts. When the control
''' loses focus, a count typed but not yet committed is clamped to the up-down's range and
''' committed. A button click reports its zero-based position, not its label.
''' </summary>
Public Class TypeNumPts
    Private Enum CBO_STYPE As Integer
        RESISITIVE = 0
        CAPACITIVE
        VOLTS
        NONE
        AUTO_SEL
    End Enum

    ''' <summary>
    ''' idx runs from 0 to 4 for buttons 1 to 5.
    ''' </summary>
    Event ReadLevel(ByVal ctl As TypeNumPts, ByVal idx As Integer)
    Event NumPtsChanged(ByVal ctl As TypeNumPts, ByVal NumPts As Integer)
    Event SensorTypeChanged(ByVal ctl As TypeNumPts)
    Private m_NumPts As Integer

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Property SensorTypeLocked() As Boolean
        Get
            ' Locked is read back as the disabled state of the combo box.
            Return Not cboSensorType.Enabled
        End Get
        Set(ByVal Locked As Boolean)
            cboSensorType.Enabled = (Not Locked)
        End Set
    End Property

    Property SensorTypeIndex() As Integer
        Get
            Return cboSensorType.SelectedIndex
        End Get
        Set(ByVal idx As Integer)
            ' This raises SelectedIndexChanged when the index changes, and that in turn raises
            ' SensorTypeChanged.
            cboSensorType.SelectedIndex = idx
        End Set
    End Property

    Property NumPts() As Integer
        Get
            Return Me.m_NumPts
        End Get
        Set(ByVal NumPts As Integer)
            ' A value outside the up-down's range throws here before m_NumPts changes. A new value
            ' raises ValueChanged, which comes back into this setter once, with the same value.
            NumPtsUpDown.Value = NumPts
            Me.m_NumPts = NumPts
            ' For N points, buttons 2 to N read k-1 over N-1 of full level; with N = 4 these are
            ' 1/3, 2/3 and full. Any other N leaves the buttons unchanged.
            Select Case NumPts
                Case 2
                    Me.ReadLvl2Btn.Text = "Read Full Level"
                    Me.ReadLvl3Btn.Visible = False
                    Me.ReadLvl4Btn.Visible = False
                    Me.ReadLvl5Btn.Visible = False
                Case 3
                    Me.ReadLvl2Btn.Text = "Read 1/2 Level"
                    Me.ReadLvl3Btn.Text = "Read Full Level"
                    ' Buttons that stay shown follow ReadLvl1Btn, so a set made hidden through
                    ' ButtonsVisible stays hidden.
                    Me.ReadLvl3Btn.Visible = Me.ReadLvl1Btn.Visible
                    Me.ReadLvl4Btn.Visible = False
                    Me.ReadLvl5Btn.Visible = False
                Case 4
                    Me.ReadLvl2Btn.Text = "Read 1/3 Level"
                    Me.ReadLvl3Btn.Text = "Read 2/3 Level"
                    Me.ReadLvl4Btn.Text = "Read Full Level"
                    Me.ReadLvl3Btn.Visible = Me.ReadLvl1Btn.Visible
                    Me.ReadLvl4Btn.Visible = Me.ReadLvl1Btn.Visible
                    Me.ReadLvl5Btn.Visible = False
                Case 5
                    Me.ReadLvl2Btn.Text = "Read 1/4 Level"
                    Me.ReadLvl3Btn.Text = "Read 1/2 Level"
                    Me.ReadLvl4Btn.Text = "Read 3/4 Level"
                    Me.ReadLvl5Btn.Text = "Read Full Level"
                    Me.ReadLvl3Btn.Visible = Me.ReadLvl1Btn.Visible
                    Me.ReadLvl4Btn.Visible = Me.ReadLvl1Btn.Visible
                    Me.ReadLvl5Btn.Visible = Me.ReadLvl1Btn.Visible
            End Select
        End Set
    End Property

    Property ButtonsEnabled() As Boolean
        Get
            ' The state of button 1 alone stands for all five.
            Return ReadLvl1Btn.Enabled
        End Get
        Set(ByVal value As Boolean)
            ReadLvl1Btn.Enabled = value
            ReadLvl2Btn.Enabled = value
            ReadLvl3Btn.Enabled = value
            ReadLvl4Btn.Enabled = value
            ReadLvl5Btn.Enabled = value
        End Set
    End Property

    Property ButtonsVisible() As Boolean
        Get
            Return ReadLvl1Btn.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Making the buttons visible shows all five whatever the count, so NumPts must be set
            ' again afterwards to hide the extra ones.
            ReadLvl1Btn.Visible = value
            ReadLvl2Btn.Visible = value
            ReadLvl3Btn.Visible = value
            ReadLvl4Btn.Visible = value
            ReadLvl5Btn.Visible = value
        End Set
    End Property

    Private Sub ReadLvl1Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLvl1Btn.Click
        RaiseEvent ReadLevel(Me, 0)
    End Sub

    Private Sub ReadLvl2Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLvl2Btn.Click
        RaiseEvent ReadLevel(Me, 1)
    End Sub

    Private Sub ReadLvl3Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLvl3Btn.Click
        RaiseEvent ReadLevel(Me, 2)
    End Sub

    Private Sub ReadLvl4Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLvl4Btn.Click
        RaiseEvent ReadLevel(Me, 3)
    End Sub

    Private Sub ReadLvl5Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLvl5Btn.Click
        RaiseEvent ReadLevel(Me, 4)
    End Sub
    Private Sub NumPtsUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumPtsUpDown.ValueChanged
        m_NumPts = NumPtsUpDown.Value
        RaiseEvent NumPtsChanged(Me, m_NumPts)
        ' Reapplies the labels and visibility for the new count.
        Me.NumPts = m_NumPts
    End Sub
    Private Sub TypeNumPts_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Dim typed As Decimal
        ' The value is clamped, so out-of-range text is pulled to the nearest limit instead of
        ' throwing.
        If Decimal.TryParse(NumPtsUpDown.Text, typed) Then NumPtsUpDown.Value = Math.Max(NumPtsUpDown.Minimum, Math.Min(NumPtsUpDown.Maximum, typed))
    End Sub
    Private Sub cboSensorType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSensorType.SelectedIndexChanged
        RaiseEvent SensorTypeChanged(Me)
    End Sub
 
End Class
