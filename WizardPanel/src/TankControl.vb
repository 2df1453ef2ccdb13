''' <summary>
''' A Windows Forms user control that edits one fuel tank's calibration table of up to five reading
''' and quantity pairs, plus a tank-size text box, a location combo box and an enable checkbox. The
''' host configures it through TankCount, RightTank or AuxTank, FuelSensorType, FuelUnitsType and
''' NumPts, and moves points in and out through Reading, which is scaled by ReadingFactor, and
''' Quantity. The last active quantity row and the TankSizeCtl text are kept in step both ways:
''' NumPts and InitTankSize copy the size into the row, and Qty_ValueChanged writes the row back to
''' the text. ShowDecimals must be set before FuelSensorType, because it is read only when the
''' sensor type is applied. User edits and location changes reach the host as the TableChanged,
''' ForAftCheckChanged, TankEnabledChanged and CopyRequest events.
''' </summary>
Public Class TankControl
    Private Shadows LoadingCtl As Boolean = False

    'Tank Sensor Range Declarations
    Const MAX_OHMS As Double = 999.9
    Const MIN_OHMS As Double = 0.1
    Const MAX_FREQ As Double = 15000
    Const MIN_FREQ As Double = 5
    Const MAX_VOLTS As Double = 5
    Const MIN_VOLTS As Double = 0.001

    ''' <summary>
    ''' Indexed by the FQTY_TYPE value, so 0 (gallons) shows "Gal".
    ''' </summary>
    Dim FQtyNames() As String = New String() {"Gal", "Lbs", "Ltrs", "Kgs"}
    ''' <summary>
    ''' Indexed by the FS_TYPE value 0 to 4, so 4 (volts) labels readings "MV".
    ''' </summary>
    Dim FSNames() As String = New String() {"Rdg", "Rdg", "Hz", "Rdg", "MV"}

    Dim Points As Short = 2
    Dim QtyType As Byte = 0
    Dim SensorType As Byte = 4
    Dim IsRightTank As Boolean = False
    Dim IsAuxTank As Boolean = False
    ''' <summary>
    ''' Range that Rdg_ValueChanged enforces on each reading while the tank is enabled;
    ''' FuelSensorType replaces these defaults.
    ''' </summary>
    Dim MinReading As Double = 1
    Dim MaxReading As Double = 7000
    Dim m_TankSizeLocked As Boolean = False
    Dim m_TankCount As Integer = 4
    Dim m_ShowDecimals As Boolean

    'Reading in engineering units is multiplied by this factor to get value in 16 bits
    Dim ReadingFactor As Double = 10.0
    Public Event TableChanged()
    Public Event CopyRequest()
    Public Event ForAftCheckChanged()
    Public Event TankEnabledChanged()

    ''' <summary>
    ''' The tank is unchecked before the rows are zeroed, so the range check in Rdg_ValueChanged is
    ''' skipped and no error boxes appear during construction.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cbTank.Checked = False
        ' The size is not locked yet, so this writes "0.0" into TankSizeCtl.
        TankSize = 0.0
        Rdg1.Value = 0
        Rdg2.Value = 0
        Rdg3.Value = 0
        Rdg4.Value = 0
        Rdg5.Value = 0
        Qty1.Value = 0
        Qty2.Value = 0
        Qty3.Value = 0
        Qty4.Value = 0
        Qty5.Value = 0
    End Sub
    ''' <summary>
    ''' Rebuilds the location choices. Only the aux and single-tank cases set the text. The right
    ''' and multi-tank left cases leave the selection to RightTank or ForAftChecked, which rely on
    ''' the forward or aft entry being listed last.
    ''' </summary>
    Private Sub UpdateLocation()
        cboLocation.Items.Clear()
        If IsAuxTank Then
            cboLocation.Items.Add("AUX")
            cboLocation.Text = "AUX"
        ElseIf IsRightTank Then
            cboLocation.Items.Add("RIGHT")
            cboLocation.Items.Add("AFT")
        Else
            If m_TankCount = 1 Then
                cboLocation.Items.Add("MAIN")
                cboLocation.Text = "MAIN"
            Else
                cboLocation.Items.Add("LEFT")
                cboLocation.Items.Add("MAIN")
                cboLocation.Items.Add("FORWARD")
            End If
        End If
    End Sub
    Property ShowDecimals() As Boolean
        Get
            ShowDecimals = m_ShowDecimals
        End Get
        Set(ByVal Value As Boolean)
            m_ShowDecimals = Value
        End Set
    End Property
    Property TankEnabled() As Boolean
        Get
            TankEnabled = cbTank.Checked
        End Get
        Set(ByVal Value As Boolean)
            cbTank.Checked = Value
            UpdateLocation()
        End Set
    End Property
    Property TankCount() As Integer
        Get
            TankCount = m_TankCount
        End Get
        Set(ByVal Value As Integer)
            m_TankCount = Value
            UpdateLocation()
        End Set
    End Property

    ''' <summary>
    ''' Quantity rows below the last active point follow this control's own Enabled state, and the
    ''' last active row is disabled while the size is locked. Any exception is swallowed.
    ''' </summary>
    Private Sub LockDownSize()
        'disable the qty entries except total qty
        Try
            Select Case NumPts
                Case 3
                    ' For 3 points, Qty3 holds the total, so it is the row governed by the lock.
                    Qty2.Enabled = Enabled
                    Qty3.Enabled = Not m_TankSizeLocked
                Case 4
                    Qty2.Enabled = Enabled
                    Qty3.Enabled = Enabled
                    Qty4.Enabled = Not m_TankSizeLocked
                Case 5
                    Qty2.Enabled = Enabled
                    Qty3.Enabled = Enabled
                    Qty4.Enabled = Enabled
                    Qty5.Enabled = Not m_TankSizeLocked
                ' Covers 2 points and any count not listed above, so Qty2 is treated as the total
                ' row.
                Case Else
                    Qty2.Enabled = Not m_TankSizeLocked
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Property TankSizeLocked() As Boolean
        Get
            TankSizeLocked = m_TankSizeLocked
        End Get
        Set(ByVal value As Boolean)
            m_TankSizeLocked = value
            LockDownSize()
        End Set
    End Property

    Property FuelUnitsType() As Byte
        Get
            FuelUnitsType = QtyType
        End Get
        Set(ByVal Value As Byte)
            Try
                ' Gallons get one decimal place and the other units whole numbers, for example
                ' 12.5 Gal but 12 Lbs.
                Dim iQtyDecimals As Integer = IIf(Value = 0, 1, 0)

                QtyType = Value
                Qty1.DecimalPlaces = iQtyDecimals
                Qty2.DecimalPlaces = iQtyDecimals
                Qty3.DecimalPlaces = iQtyDecimals
                Qty4.DecimalPlaces = iQtyDecimals
                Qty5.DecimalPlaces = iQtyDecimals
                ' A value above 3 throws on this lookup and is swallowed, so the label keeps its
                ' old text while QtyType and the decimals are already updated.
                lblQty.Text = FQtyNames(Value)
            Catch ex As Exception
            End Try
        End Set
    End Property

    Enum FQTY_TYPE As Byte
        GALLONS
        POUNDS
        LITERS
        KILOGRAMS
    End Enum

    ''' <summary>
    ''' Maps a decimal count to a spin step: 1 gives 0.1, 3 gives 0.01, and anything else gives 1.
    ''' When ShowDecimals is off, every reading row is forced to whole numbers.
    ''' </summary>
    Private Sub SetRdgDecimal(ByVal value As Integer)
        Dim rdginc As Decimal = 1.0
        Select Case value
            Case 0
            Case 1
                rdginc = 0.1
            Case 3
                rdginc = 0.01
        End Select
        If Not m_ShowDecimals Then
            value = 0
            rdginc = 1.0
        End If
        Rdg1.DecimalPlaces = value
        Rdg2.DecimalPlaces = value
        Rdg3.DecimalPlaces = value
        Rdg4.DecimalPlaces = value
        Rdg5.DecimalPlaces = value
        Rdg1.Increment = rdginc
        Rdg2.Increment = rdginc
        Rdg3.Increment = rdginc
        Rdg4.Increment = rdginc
        Rdg5.Increment = rdginc
    End Sub

    Private Sub SetRdgMinMax(ByRef Ctl As NumericUpDown, ByVal Min As Double, ByVal Max As Double)
        Try
            If CDbl(Ctl.Value) < Min Then
                Ctl.Value = Min
            End If
        Catch ex As Exception
        End Try
        Try
            If CDbl(Ctl.Value) > Max Then
                Ctl.Maximum = Max
            End If
        Catch ex As Exception
        End Try
        Try
            Ctl.Minimum = Min
            Ctl.Maximum = Max
        Catch ex As Exception
        End Try
    End Sub

    Property FuelSensorType() As Byte
        Get
            FuelSensorType = SensorType
        End Get
        Set(ByVal Value As Byte)
            Try
                ' SensorType is stored before the lookups, so it keeps the new value even if the
                ' label lookup below throws.
                SensorType = Value
                If m_ShowDecimals Then
                    Select Case Value
                        Case 4 'Volts
                            MaxReading = 5.0
                            MinReading = MIN_VOLTS
                            ' Readings are entered in volts and scaled by 1000 for the table, so
                            ' 2.500 on screen reads back through Reading as 2500.
                            ReadingFactor = 1000.0
                            SetRdgDecimal(3)
                        Case 2 'Freq
                            MaxReading = MAX_FREQ
                            MinReading = MIN_FREQ
                            ReadingFactor = 1.0
                            SetRdgDecimal(0)
                        Case 1 'Resistive
                            MaxReading = MAX_OHMS
                            MinReading = MIN_OHMS
                            ' Ohms are shown with one decimal, so 12.3 ohms becomes 123 through
                            ' Reading.
                            ReadingFactor = 10.0
                            SetRdgDecimal(1)
                        ' AUTO_SEL (0), BOTH (3) and NONE (255) all land here. For NONE, the
                        ' FSNames lookup further down throws and is swallowed, so lblRdg keeps its
                        ' previous text.
                        Case Else 'Auto Select
                            MaxReading = MAX_FREQ
                            MinReading = 1.0
                            ReadingFactor = 1.0
                            SetRdgDecimal(0)
                    End Select
                Else
                    'max reading is 16 bits max, no decimals
                    Select Case Value
                        Case 4 'Volts
                            ' Without decimals, the volts row is edited directly in millivolts,
                            ' with a ceiling of 5000.
                            MaxReading = 5000
                            MinReading = 1.0
                        Case 2 'Freq
                            MaxReading = MAX_FREQ
                            MinReading = MIN_FREQ
                        Case 1 'Resistive
                            MaxReading = 9999
                            MinReading = 1.0
                        Case Else 'Auto Select
                            MaxReading = MAX_FREQ
                            MinReading = 1.0
                    End Select
                    ' With whole numbers on screen, the shown value already is the table value, so
                    ' no scaling is applied.
                    ReadingFactor = 1.0
                    SetRdgDecimal(0)
                End If
                lblRdg.Text = FSNames(Value)

            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The numeric values index FSNames and match the cases in FuelSensorType. CAPACITIVE (2) is
    ''' handled as frequency there.
    ''' </summary>
    Enum FS_TYPE As Byte
        AUTO_SEL 'Automatic select between resistive and capacitive
        RESISTIVE
        CAPACITIVE
        BOTH ' 1 input is resistive, the other capacitive
        VOLTS ' Volts is +-5 Volts
        NONE = 255 'To be set in the wizard
    End Enum

    ''' <summary>
    ''' Reading rows only change visibility. The enabled flag applies to the quantity box alone.
    ''' </summary>
    Private Sub EnableRow(ByRef rdg As NumericUpDown, ByRef qty As NumericUpDown, ByVal visible As Boolean, ByVal enabled As Boolean)
        rdg.Visible = visible
        qty.Visible = visible
        qty.Enabled = enabled
    End Sub

    Property NumPts() As Short
        Get
            NumPts = Points
        End Get
        Set(ByVal Value As Short)
            ' Rows 1 and 2 stay visible for every count. A value outside 2 to 5 stores Points and
            ' reapplies the lock, but changes no rows.
            Points = Value
            Select Case Value
                Case 5
                    EnableRow(Rdg3, Qty3, True, True)
                    EnableRow(Rdg4, Qty4, True, True)
                    EnableRow(Rdg5, Qty5, True, m_TankSizeLocked)
                    ' Assigning the size to the total row fires Qty_ValueChanged, which rewrites
                    ' TankSizeCtl and raises TableChanged. Rows beyond the new count are zeroed in
                    ' the cases below.
                    Qty5.Value = TankSize
                Case 4
                    EnableRow(Rdg3, Qty3, True, True)
                    EnableRow(Rdg4, Qty4, True, m_TankSizeLocked)
                    EnableRow(Rdg5, Qty5, False, False)
                    Qty4.Value = TankSize
                    Qty5.Value = 0
                Case 3
                    EnableRow(Rdg3, Qty3, True, m_TankSizeLocked)
                    EnableRow(Rdg4, Qty4, False, False)
                    EnableRow(Rdg5, Qty5, False, False)
                    Qty3.Value = TankSize
                    Qty4.Value = 0
                    Qty5.Value = 0
                Case 2 'Two points
                    EnableRow(Rdg2, Qty2, True, m_TankSizeLocked)
                    EnableRow(Rdg3, Qty3, False, False)
                    EnableRow(Rdg4, Qty4, False, False)
                    EnableRow(Rdg5, Qty5, False, False)
                    Qty2.Value = TankSize
                    Qty3.Value = 0
                    Qty4.Value = 0
                    Qty5.Value = 0
            End Select
            ' Runs after the row setup, so LockDownSize has the final say on whether the total row
            ' is enabled. That row ends up disabled whenever the size is locked.
            LockDownSize()
        End Set
    End Property

    Property RightTank() As Boolean
        Get
            RightTank = IsRightTank
        End Get
        Set(ByVal Value As Boolean)
            IsRightTank = Value
            cboLocation.Items.Clear()
            If IsRightTank Then
                ' The copy button's arrow text flips with the side this tank is on.
                btnCopy.Text = "<<<"
            Else
                btnCopy.Text = ">>>"
            End If
            ' UpdateLocation clears and refills the list itself. Selecting index 0 afterwards
            ' gives RIGHT or LEFT and raises ForAftCheckChanged through the combo's handler.
            UpdateLocation()
            If cboLocation.Items.Count > 0 Then
                cboLocation.SelectedIndex = 0
            End If
        End Set
    End Property

    Property AuxTank() As Boolean
        Get
            AuxTank = IsAuxTank
        End Get
        Set(ByVal Value As Boolean)
            IsAuxTank = Value
            UpdateLocation()
        End Set
    End Property

    Property ForAftChecked() As Boolean
        Get
            ' An aux tank never counts as forward or aft, whatever text the combo holds.
            If IsAuxTank Then
                Return False
            End If

            Select Case cboLocation.Text
                Case "FORWARD"
                    Return True
                Case "AFT"
                    Return True
                Case Else
                    Return False
            End Select
        End Get
        Set(ByVal Value As Boolean)
            If Not cboLocation.Items.Count > 0 Then
                Exit Property
            End If
            ' The forward or aft entry is the last one built by UpdateLocation.
            cboLocation.SelectedIndex = IIf(Value, cboLocation.Items.Count - 1, 0)
        End Set
    End Property

    Property ForAftVisible() As Boolean
        Get
            ForAftVisible = cboLocation.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Reassigning AuxTank reruns UpdateLocation, so the list is rebuilt with the single
            ' AUX entry.
            cboLocation.Visible = Value
            If IsAuxTank Then
                AuxTank = True 'Aux tank checkbox takes precedence
            End If
        End Set
    End Property

    ''' <summary>
    ''' TankSizeCtl text is the backing store. Qty_ValueChanged writes it in invariant format, and
    ''' the setter below writes it in en-US, so both use a period for the decimal point.
    ''' </summary>
    Property TankSize() As Decimal
        Get
            ' Throws if the text is not a number with a period decimal separator.
            TankSize = Decimal.Parse(TankSizeCtl.Text, System.Globalization.CultureInfo.InvariantCulture)
        End Get
        Set(ByVal Value As Decimal)
            'Dont change this if the tank size is locked
            If m_TankSizeLocked Then
                ' While locked, the size is only taken from the total quantity row through
                ' Qty_ValueChanged.
                Exit Property
            End If
            Try
                Dim numFormat As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                numFormat.NumberDecimalDigits = 1
                ' The "F" format with one decimal digit turns 1234 into "1234.0" and 1234.56 into
                ' "1234.6", with no group separators.
                TankSizeCtl.Text = Value.ToString("F", numFormat)
            Catch ex As Exception
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Skips the assignment when the value is unchanged, so no ValueChanged event fires. It raises
    ''' Maximum first so a larger value is not rejected, but Minimum is left as it is.
    ''' </summary>
    Private Sub SetCtlValue(ByRef ctl As NumericUpDown, ByVal value As Decimal)
        If ctl.Value <> value Then
            If ctl.Maximum < value Then
                ctl.Maximum = value
            End If
            ctl.Value = value
        End If
    End Sub

    ''' <summary>
    ''' Returns the on-screen reading times ReadingFactor. An index outside 0 to 4 matches no case,
    ''' so the getter returns 0 and the setter does nothing.
    ''' </summary>
    Default Property Reading(ByVal idx As Integer) As Decimal
        Get
            Select Case idx
                Case 0
                    Return Rdg1.Value * ReadingFactor
                Case 1
                    Return Rdg2.Value * ReadingFactor
                Case 2
                    Return Rdg3.Value * ReadingFactor
                Case 3
                    Return Rdg4.Value * ReadingFactor
                Case 4
                    Return Rdg5.Value * ReadingFactor
            End Select
        End Get
        Set(ByVal value As Decimal)
            Select Case idx
                Case 0
                    ' Dividing by the factor reverses the getter: with volts and decimals, 2500 is
                    ' stored as 2.5.
                    SetCtlValue(Rdg1, value / ReadingFactor)
                Case 1
                    SetCtlValue(Rdg2, value / ReadingFactor)
                Case 2
                    SetCtlValue(Rdg3, value / ReadingFactor)
                Case 3
                    SetCtlValue(Rdg4, value / ReadingFactor)
                Case 4
                    SetCtlValue(Rdg5, value / ReadingFactor)
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Unscaled quantities, using the same 0 to 4 indexing as Reading.
    ''' </summary>
    Property Quantity(ByVal idx As Integer) As Decimal
        Get
            Select Case idx
                Case 0
                    Return Qty1.Value
                Case 1
                    Return Qty2.Value
                Case 2
                    Return Qty3.Value
                Case 3
                    Return Qty4.Value
                Case 4
                    Return Qty5.Value
            End Select
        End Get
        Set(ByVal value As Decimal)
            Select Case idx
                Case 0
                    SetCtlValue(Qty1, value)
                Case 1
                    SetCtlValue(Qty2, value)
                Case 2
                    SetCtlValue(Qty3, value)
                Case 3
                    SetCtlValue(Qty4, value)
                Case 4
                    SetCtlValue(Qty5, value)
            End Select
        End Set
    End Property

    Private Sub cbTank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTank.CheckedChanged
        ' Disabling the group blocks all editing of the table while the tank is unchecked.
        ' LockDownSize is then rerun so the row enable states follow.
        MyGroupBox.Enabled = cbTank.Checked
        LockDownSize()
        RaiseEvent TankEnabledChanged()
    End Sub


    ''' <summary>
    ''' True if the first reading is below any later one, including hidden rows. For example,
    ''' readings 100, 50, 200 give True because 100 &lt; 200.
    ''' </summary>
    ReadOnly Property RdgIncreasing() As Boolean
        Get
            If Rdg1.Value < Rdg2.Value Then Return True
            If Rdg1.Value < Rdg3.Value Then Return True
            If Rdg1.Value < Rdg4.Value Then Return True
            If Rdg1.Value < Rdg5.Value Then Return True
            Return False
        End Get
    End Property
    Sub ClearTable()
        ' Unchecking first means the zero assignments below skip the range check in
        ' Rdg_ValueChanged. TableChanged is still raised for each value that actually changes.
        TankEnabled = False
        ' Minimums are lowered to 0 before the values are set, because assigning a value below
        ' Minimum would throw.
        Qty1.Minimum = 0
        Qty2.Minimum = 0
        Qty3.Minimum = 0
        Qty4.Minimum = 0
        Qty5.Minimum = 0
        Rdg1.Minimum = 0
        Rdg2.Minimum = 0
        Rdg3.Minimum = 0
        Rdg4.Minimum = 0
        Rdg5.Minimum = 0
        Rdg1.Value = 0
        Rdg2.Value = 0
        Rdg3.Value = 0
        Rdg4.Value = 0
        Rdg5.Value = 0
        Qty1.Value = 0
        Qty2.Value = 0
        Qty3.Value = 0
        Qty4.Value = 0
        Qty5.Value = 0
    End Sub

    ''' <summary>
    ''' Does nothing for a disabled tank. A positive total row becomes the tank size. Otherwise the
    ''' total row is filled from the size, for example NumPts 3 with Qty3 at 0 and a size of "50.0"
    ''' sets Qty3 to 50.
    ''' </summary>
    Sub InitTankSize()
        Dim qty As Decimal
        If Not cbTank.Checked Then
            Exit Sub
        End If
        Select Case NumPts
            Case 5
                qty = Qty5.Value
            Case 4
                qty = Qty4.Value
            Case 3
                qty = Qty3.Value
            Case Else
                qty = Qty2.Value
        End Select
        If qty > 0 Then
            TankSize = qty
        Else
            Select Case NumPts
                Case 5
                    Qty5.Value = TankSize
                Case 4
                    Qty4.Value = TankSize
                Case 3
                    Qty3.Value = TankSize
                Case Else
                    Qty2.Value = TankSize
            End Select
        End If
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        RaiseEvent CopyRequest()
    End Sub


    Private Sub Rdg_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdg5.ValueChanged, Rdg4.ValueChanged, Rdg3.ValueChanged, Rdg2.ValueChanged, Rdg1.ValueChanged
        Dim ctl As NumericUpDown
        ctl = CType(sender, NumericUpDown)
        Try
            ' When clamping, the assignment to ctl.Value fires this handler again. The value is
            ' then in range, so no second message appears, but TableChanged is raised once for
            ' each pass.
            If cbTank.Checked And (CDbl(ctl.Value) > MaxReading Or CDbl(ctl.Value) < MinReading) Then
                MessageBox.Show("Valid range for this reading is " & CStr(MinReading) & " to " & CStr(MaxReading) & lblRdg.Text, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                If CDbl(ctl.Value) > MaxReading Then
                    ctl.Value = MaxReading
                End If
                If CDbl(ctl.Value) < MinReading Then
                    ctl.Value = MinReading
                End If
            End If
        Catch ex As Exception
        End Try
        RaiseEvent TableChanged()
    End Sub

    ''' <summary>
    ''' Any quantity change, not only the total row, rewrites TankSizeCtl from the total row for the
    ''' current point count, so the size text always mirrors that row.
    ''' </summary>
    Private Sub Qty_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Qty5.ValueChanged, Qty4.ValueChanged, Qty3.ValueChanged, Qty2.ValueChanged, Qty1.ValueChanged
        Try
            Select Case NumPts
                Case 5
                    TankSizeCtl.Text = Qty5.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case 4
                    TankSizeCtl.Text = Qty4.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case 3
                    TankSizeCtl.Text = Qty3.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case Else
                    TankSizeCtl.Text = Qty2.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
            End Select

        Catch ex As Exception
        End Try
        RaiseEvent TableChanged()
    End Sub
    Private Sub cbForAftTank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim oldLoadOnGoing As Boolean = LoadingCtl
        If LoadingCtl Then
            Exit Sub
        End If
        LoadingCtl = True
        If cbTank.Checked Then
            cbTank.Checked = False
        End If
        RaiseEvent ForAftCheckChanged()
        LoadingCtl = oldLoadOnGoing
    End Sub

    ''' <summary>
    ''' Both user picks and programmatic selections, such as those in RightTank and ForAftChecked,
    ''' reach the host through this event.
    ''' </summary>
    Private Sub cboLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLocation.SelectedIndexChanged
        RaiseEvent ForAftCheckChanged()
    End Sub

    Property TankLabel() As String
        Get
            Return cboLocation.Text
        End Get
        Set(ByVal Value As String)
            ' The text is only assigned when it differs, so an unchanged label leaves the combo
            ' alone.
            If cboLocation.Text <> Value Then
                cboLocation.Text = Value
            End If
        End Set
    End Property

End Class
