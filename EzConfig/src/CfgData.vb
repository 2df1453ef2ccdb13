''' <summary>
''' Holds one instrument configuration record in memory and converts it to and from the device's raw
''' byte layout. The byte-array constructor picks the layout from the array length and sets the
''' Shared header offset CFG_DATA_OFFSET, which every Get/Put accessor adds to a CfgArgs index. It
''' then decodes the bit words, scaled limits, strings and fuel calibration tables into fields.
''' ToBytes walks the same offsets in reverse, divides the scaled values back down and writes them
''' into the caller's array. In between, typed properties read and change the fields and the cfg bit
''' words, and most setters raise CfgChanged only when the stored value actually changes;
''' LoadOfflineData merges another instance into this one and ToString renders the whole record as
''' text.
''' </summary>
<Serializable()> Public Class CfgData
   ''' <summary>
   ''' Raised by Changed, and every call passes True. The setters that call Changed do so only after
   ''' they have stored a differing value, so a handler can treat each event as one real edit.
   ''' </summary>
   Public Event CfgChanged(ByVal changed As Boolean)
   ''' <summary>
   ''' Bit mask tested against 1024 (&amp;H400). When that bit is set, ToBytes logs each config word
   ''' in hex through DumpCfgBits before it returns.
   ''' </summary>
   Public DebugLevel As Integer = &H0
   ''' <summary>
   ''' Version and build as passed to the byte-array constructor. They are kept apart from
   ''' EDM_Version, which is derived from the array length instead. LowLVLLAlarm gates its result on
   ''' these two fields.
   ''' </summary>
   Private EDMVersion As Integer = 0
   Private EDMBuildNo As Integer = 0
   ''' <summary>
   ''' Version and build combined as Version * 1000 + BuildNo; for example 107 and 880 give 107880,
   ''' so one comparison such as FullVersion &gt; 107832 tests both parts at once. It stays 0 for
   ''' instances built without data, which makes every version-gated branch take its older-record
   ''' path.
   ''' </summary>
   Private FullVersion As Integer = 0
   Private Const LSW_MASK As Integer = &HC0
   Private Const RSW_MASK As Integer = &H30

   ''' <summary>
   ''' Payload sizes of the known layouts, not counting the header that CFG_DATA_OFFSET skips. The
   ''' byte-array constructor recognises a layout by payload plus header, e.g. 228 + 40 = 268 bytes.
   ''' CFG_DATA_SIZE equals the V107 payload.
   ''' </summary>
   Public Const CFG_DATA_SIZE As Short = 228S
   Public Const V101_CFG_DATA_SIZE As Short = 124S
   Public Const V105_CFG_DATA_SIZE As Short = 146S
   Public Const V106_CFG_DATA_SIZE As Short = 170S
   Public Const V107_CFG_DATA_SIZE As Short = 228S
   ''' <summary>
   ''' Longest payload, and the only one long enough to reach the aux calibration tables that start
   ''' at CfgArgs.lvl_lft_aux (228). With the 40-byte header the whole array is 468 bytes.
   ''' </summary>
   Public Const V107_880_CFG_DATA_SIZE As Short = 428S
#Region " private data "
   '=========================================================================================================================
   '   Declare offsets constants into Cfg data
   '=========================================================================================================================
   Private Shared CFG_DATA_OFFSET As Short = 34S
   '======================================================
   '   Fuel probe data:
    <Serializable()> Public Class f_lvl_struct
        ''' <summary>
        ''' Raw reading taken from the second word of the point's 4-byte slot. The data constructor
        ''' and UpdateValue replace a negative reading with 1, so GetTankSize still counts such a
        ''' point as present.
        ''' </summary>
        Public rdg As Short
        ''' <summary>
        ''' Point value in display units: the slot's first word divided by the fuel factor. For
        ''' example raw 125 with factor 10 gives 12.5, and with factor 1 stays 125.
        ''' </summary>
        Public val As Decimal
       ''' <summary>
       ''' Leaves rdg and val at zero. The parameterless CfgData constructor fills every table slot
       ''' with one of these, so later loops find no Nothing entries.
       ''' </summary>
       Public Sub New()
           ' Null constructor
       End Sub
        ''' <summary>
        ''' Reads one calibration point from the slot at Offset, a CfgArgs position (the header is
        ''' added inside GetValue): value word first, reading word at Offset + 2. Offsets past the
        ''' end of data make GetValue return 0, so such a point loads as 0/0.
        ''' </summary>
        Public Sub New(ByRef data() As Byte, ByVal Offset As Integer, ByVal fuel_factor As Integer)
            ' Short divided by Integer is evaluated as Double before it lands in the Decimal, so
            ' the fraction survives: 125 / 10 stores 12.5 rather than 12.
            val = GetValue(data, Offset) / fuel_factor
            rdg = GetValue(data, Offset + 2S)
            ' A negative reading is replaced by 1, keeping rdg positive so the point is treated as
            ' in use.
            If (rdg < 0I) Then
                rdg = 1S
            End If
        End Sub
       ''' <summary>
       ''' Inverse of the data constructor. It writes val scaled back up by fuel_factor into the
       ''' first word and rdg into the word at offset + 2, so ToBytes can call it for each slot at
       ''' the offset that slot was read from.
       ''' </summary>
       Public Sub UpdateValue(ByRef data() As Byte, ByVal offset As Integer, ByVal fuel_factor As Integer)
            ' The Decimal-to-Integer conversion rounds to the nearest whole number, with halves
            ' going to the even neighbour. For example 12.54 * 10 = 125.4 is written as 125, and
            ' 12.5 with factor 1 is written as 12.
            Dim tmpi As Integer = val * fuel_factor
            PutValue(tmpi, data, offset)
            ' Same negative-reading rule as the constructor, applied before the word is written so
            ' that the data and the object agree.
            If (rdg < 0I) Then
                rdg = 1S
            End If
            tmpi = rdg
            PutValue(tmpi, data, offset + 2S)
            rdg = tmpi
       End Sub
       ''' <summary>
       ''' Declared Overloads, not Overrides, so it replaces Object.ToString only when called
       ''' through an f_lvl_struct reference, which is how CfgData.ToString uses it. It produces
       ''' text such as "rdg: 3", a tab, then " value: 12.5".
       ''' </summary>
       Public Overloads Function ToString() As String
           Dim str As String = "rdg: " & rdg.ToString & vbTab & " value: " & val.ToString
           Return str
       End Function
       ''' <summary>
       ''' Divides both numbers before formatting. For example rdg 250 and val 12.5 with factors 10
       ''' and 10 give "rdg: 25" and " value: 1.25".
       ''' </summary>
       Public Overloads Function ToString(ByVal readings_factor As Double, ByVal value_factor As Double) As String
           Dim str As String = "rdg: " & (rdg / readings_factor).ToString & vbTab & " value: " & ((val / value_factor).ToString)
           Return str
       End Function
   End Class
   ''' <summary>
   ''' Five points per tank, indices 0 to 4 (VB bound 4). Point f sits at CfgArgs.lvl_lft + 4 * f,
   ''' so the left table spans offsets 34 to 53 after the header.
   ''' </summary>
   Public lvl_lft(4) As f_lvl_struct
   ''' <summary>
   ''' Right tank table. It spans offsets 54 to 73 and so ends just before main_tank at 74.
   ''' </summary>
   Public lvl_rht(4) As f_lvl_struct
   ''' <summary>
   ''' Left aux table at offsets 228 to 247. These offsets exist only in the 468-byte layout; with
   ''' shorter arrays GetValue's out-of-range fallback loads zero points, and PutValue drops the
   ''' writes.
   ''' </summary>
   Public lvl_lft_aux(4) As f_lvl_struct
   ''' <summary>
   ''' Right aux table at offsets 248 to 267, with the same length dependence as the left aux table.
   ''' </summary>
   Public lvl_rht_aux(4) As f_lvl_struct
   '======================================================
   '
   '   Configuration data
   '
   Public EDM_Version As Integer = 0
   Public EzCfg_Build As Integer = 0
   ''' <summary>
   ''' Raw 16-bit option words, decoded bit by bit by the properties in the array data region
   ''' through the matching CfgNBits masks. cfg0 to cfg3 are loaded and saved for every accepted
   ''' layout; cfg4 to cfg7 only when the array is longer than 180 bytes, so on the 180-byte layout
   ''' they stay 0.
   ''' </summary>
   Public cfg0 As Integer
   Public cfg1 As Integer
   Public cfg2 As Integer
   Public cfg3 As Integer
   Public cfg4 As Integer
   Public cfg5 As Integer
   Public cfg6 As Integer
   Public cfg7 As Integer
   ''' <summary>
   ''' Holds the aux tank enable bits. Like cfg4 to cfg7, it is read and written only for arrays
   ''' longer than 180 bytes.
   ''' </summary>
   Public cfg10 As Integer
   ''' <summary>
   ''' Display option word, decoded by the LCD_CfgBits properties. It is loaded only for arrays
   ''' longer than 180 bytes, and the constructor resets it to 0 afterwards when Globals.AutoLoad is
   ''' set.
   ''' </summary>
   Public LCD_Cfg As Integer

   ''' <summary>
   ''' Backing stores for the scalar settings, held in the scaled units the properties expose. The
   ''' byte-array constructor multiplies several raw values on load (amp_lim by 5, the rpm values by
   ''' 10 and so on), and ToBytes divides them back by the same factor.
   ''' </summary>
   Private m_amp_lim As Integer
   Private m_aux_tank As Integer
   Private m_bat_lo As Integer
   Private m_bat_hi As Integer
   Private m_carbfilt As Integer
   Private m_hi_cht As Integer
   Private m_hi_cld As Integer
   Private m_egt_dif As Integer
   Private m_eng_constant As Integer
   Private m_fp_lo As Integer
   Private m_fp_hi As Integer
   Private m_fuelp_rdg As Integer
   Private m_gpscode As Integer
   Private m_hp_c As Integer
   Private m_kf1 As Integer
   Private m_amps1_rdg As Integer
   Private m_low_end As Integer
   Private m_low_rem As Integer

   Private m_main_tank As Integer
   Private m_map_lim As Integer
   Private m_map_rdg As Integer
   Private m_map_val As Integer
   ''' <summary>
   ''' Held padded with underscores by the tail_no setter. GetString and PutString move exactly 8
   ''' characters of it.
   ''' </summary>
   Private m_tail_no As String
   Private m_oat_adj As Integer

   Private m_oilt_lo As Integer
   Private m_oilt_hi As Integer
   Private m_oilp_lo As Integer
   Private m_oilp_hi As Integer
   Private m_oilp_rdg As Integer
   Private m_amps2_rdg As Integer
   Private m_orig_tit As Integer
   Private m_p5v_rdg As Integer
   Private m_pri_idx As Integer
   Private m_rectime As Integer
   Private m_rpm_hi As Integer
   Private m_rpm_hobs As Integer
   Private m_rpm_lim As Integer
   Private m_scanrate As Integer
   Private m_hpwr_val As Integer
   Private m_hi_tit As Integer

   Private m_fs_type As Integer
   Private m_fs_pts As Integer
   Private m_units_idx As Integer
   Private m_kf2 As Integer

   ''' <summary>
   ''' Set directly from the 20-character aircraft_type field by the constructor, bypassing the
   ''' AC_Type setter. It remains Nothing on the 180-byte layout and for parameterless instances.
   ''' </summary>
   Private m_AC_TYPE As String
   ''' <summary>
   ''' One byte: the four tank switch bits in the upper nibble and the two level alarm enables in
   ''' bits 3 and 2, as laid out in FUEL_CfgBits.
   ''' </summary>
   Private m_fuel_cfg_bits As Integer
   Private m_fuel_bal_lim As Integer
   Private m_ff_lo As Integer
   Private m_ff_hi As Integer
   Private m_amps_shunt As Integer
   Private m_itt_lim As Integer
   Private m_trq_lim As Integer
   Private m_Ng_constant As Integer
   Private m_Ng_hi_lim As Integer
   Private m_Ng_lo_lim As Integer
   Private m_Np_tachval As Integer
   Private m_Np_100pct As Integer
   Private m_n2_lim As Integer
   Private m_cdt_lim As Integer
   Private m_map_low_lim As Integer
   Private m_amps_caution As Integer
   Private m_bal_caution As Integer
   Private m_bus_caution As Integer
   Private m_cdt_caution As Integer
   Private m_cht_caution As Integer
   Private m_cld_caution As Integer
   Private m_dif_caution As Integer
   Private m_end_caution As Integer
   Private m_ff_caution As Integer
   Private m_fp_caution As Integer
   Private m_map_caution As Integer
   Private m_oilt_caution As Integer
   Private m_oilp_caution As Integer
   Private m_rem_caution As Integer
   Private m_rpm_caution As Integer
   Private m_tit_caution As Integer
   Private m_LVLL_lim As Integer
   Private m_LVLR_lim As Integer
   ''' <summary>
   ''' One byte at CfgArgs.FUEL_CAL. Code 0 is AUTO_FUEL_CAL_COMPLETE, so a zero-filled record
   ''' decodes as a finished calibration.
   ''' </summary>
   Private m_FuelCalState As FUEL_CAL_STATE
   ''' <summary>
   ''' Exposed as PartNumber. It is read from CfgOptions only when FullVersion exceeds 107832;
   ''' otherwise the constructor sets it to 0.
   ''' </summary>
   Private m_OptionsSet As Integer
   ''' <summary>
   ''' The constructor sets it to -1 when FullVersion is 107883 or lower, so a negative value means
   ''' the record carried no tank configuration ID.
   ''' </summary>
   Private m_TankConfigID As Integer
   ''' <summary> Set to TRUE if this is the primary instrument </summary>
   ''' <remarks></remarks>
   Private m_IsPrimary As Boolean = False
#End Region
#Region " Change notification "
   ''' <summary>
   ''' Single point from which change notification is raised. Callers invoke it only after a stored
   ''' value has really changed.
   ''' </summary>
   Private Sub Changed()
      RaiseEvent CfgChanged(True)
   End Sub
   '=========================================================================================================================
   '   Sets or clears a bit in a config word and signals a change if the word was modified.
   '=========================================================================================================================
   Private Sub SetBitVal(ByRef data As Integer, ByVal BitVal As Integer, ByVal OnOff As Boolean)
      Try
         Dim mask As Integer
         Dim newval As Integer = data
         ' Clearing the BitVal bits first and then adding BitVal sets them exactly once, even if
         ' some were already set. For example, data &H0005, BitVal &H4 and OnOff True give &H0001
         ' + &H4 = &H0005: unchanged, so no event is raised.
         mask = Not BitVal
         newval = newval And mask
         If OnOff Then
            newval += BitVal
         End If
         ' Writes back and notifies only on a real difference, so assigning the same flag twice
         ' raises CfgChanged at most once.
         If data <> newval Then
            data = newval
            Changed()
         End If
      Catch ex As Exception
      End Try
   End Sub
#End Region
#Region " fuel system data accessors "
   '=========================================================================================================================
   '   This function returns the largest single tank as an indicator for installed tank size.  It is only valid in
   '   tail-low aircraft.
   '=========================================================================================================================
   Private Function GetTankSize(ByRef lvls() As f_lvl_struct) As Decimal
      ' Scans all five points of one table and keeps the largest val.
      Dim i As Integer
      Dim largest As Decimal = 0.0@
      Try
         For i = 0 To 4
            If lvls(i) IsNot Nothing Then
                ' Only points with a positive reading count, so unused zero slots cannot set the
                ' size. For example, vals 0, 10, 20, 35, 30 with readings 0, 1, 2, 3, 4 give 35.
                If (lvls(i).rdg > 0S AndAlso lvls(i).val > largest) Then
                    largest = lvls(i).val
                End If
            End If
         Next
      Catch ex As Exception
      End Try
      ' Returns 0 when no point qualifies. If lvls is Nothing, the first index throws, the empty
      ' catch swallows it, and 0 is returned as well.
      Return largest
   End Function
   ''' <summary>
   ''' All four size properties share GetTankSize and differ only in which calibration table they
   ''' scan.
   ''' </summary>
   Public ReadOnly Property LeftTankSize() As Decimal
      Get
         Return GetTankSize(lvl_lft)
      End Get
   End Property
   Public ReadOnly Property RightTankSize() As Decimal
      Get
         Return GetTankSize(lvl_rht)
      End Get
   End Property
   Public ReadOnly Property LeftAuxTankSize() As Decimal
      Get
         Return GetTankSize(lvl_lft_aux)
      End Get
   End Property
   Public ReadOnly Property RightAuxTankSize() As Decimal
      Get
         Return GetTankSize(lvl_rht_aux)
      End Get
   End Property
#End Region
#Region " Data fields and properties "
   '=========================================================================================================================
   '   These properties are used to fetch discrete values from config data.
   '   Discrete values are MOSTLY fixed pooint (xxx.x), and MOSTLY scaled by 10.
   '=========================================================================================================================
   Public Property amp_lim() As Integer
      Get
         ' Holds the raw word multiplied by 5: the byte-array constructor multiplies and ToBytes
         ' divides, so raw 20 reads as 100. A value such as 103 is saved as 103 / 5 = 20.6,
         ' rounded to 21, and reads back as 105.
         Return m_amp_lim
      End Get
      Set(ByVal Value As Integer)
         ' Store-and-notify pattern shared by the scalar setters below: an equal value returns
         ' without touching the field or raising CfgChanged.
         If (Value <> m_amp_lim) Then
            m_amp_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property aux_tank() As Integer
      Get
         Return m_aux_tank
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_aux_tank) Then
            m_aux_tank = Value
            Changed()
         End If
      End Set
   End Property
   Public Property bat_lo() As Integer
      Get
         ' One byte multiplied by 5. PutByte keeps only 8 bits, so values above 1275 do not
         ' survive a ToBytes round trip; for example 1280 / 5 = 256 is stored as 0.
         Return m_bat_lo
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_bat_lo) Then
            m_bat_lo = Value
            Changed()
         End If
      End Set
   End Property
   Public Property bat_hi() As Integer
      Get
         ' Second byte of the bat_lo_n_hi pair, with the same multiply-by-5 scaling and the same
         ' 1275 ceiling as bat_lo.
         Return m_bat_hi
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_bat_hi) Then
            m_bat_hi = Value
            Changed()
         End If
      End Set
   End Property
   Public Property carbfilt() As Integer
      Get
         Return m_carbfilt
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_carbfilt) Then
            ' The comparison uses the unmasked value but only bits 0 and 1 are kept, so assigning
            ' 6 stores 2 and assigning 4 stores 0.
            m_carbfilt = (Value And &H3)
            Changed()
         End If
      End Set
   End Property
   Public Property hi_cht() As Integer
      Get
         ' First byte of cht_n_dif multiplied by 5; for example raw 92 reads as 460.
         Return m_hi_cht
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_hi_cht) Then
            m_hi_cht = Value
            Changed()
         End If
      End Set
   End Property
   Public Property hi_cld() As Integer
      Get
         ' Second byte of tit_n_cld multiplied by 5, with the same 1275 ceiling as the other
         ' five-step bytes.
         Return m_hi_cld
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_hi_cld) Then
            m_hi_cld = Value
            Changed()
         End If
      End Set
   End Property
   Public Property egt_dif() As Integer
      Get
         ' Second byte of cht_n_dif multiplied by 10. ToBytes divides by 10 and rounds halves to
         ' even, so 105 is saved as 10 and reads back as 100, while 115 becomes 12 and reads back
         ' as 120.
         Return m_egt_dif
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_egt_dif) Then
            m_egt_dif = Value
            Changed()
         End If
      End Set
   End Property
   Public Property eng_constant() As Integer
      Get
         Return m_eng_constant
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_eng_constant) Then
            m_eng_constant = Value
            Changed()
         End If
      End Set
   End Property
   Public Property fp_lo() As Integer
      Get
         ' Its scale depends on FPTransducer at load and save time. It is multiplied by 5 for
         ' transducers 0 to 2, multiplied by 10 for other transducers on older piston records, and
         ' kept raw otherwise. Changing the transducer selection between load and save therefore
         ' changes how this number is written.
         Return m_fp_lo
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_fp_lo) Then
            m_fp_lo = Value
            Changed()
         End If
      End Set
   End Property
   Public Property fp_hi() As Integer
      Get
         ' Second byte of fp_lo_n_hi, scaled by the same transducer rule as fp_lo.
         Return m_fp_hi
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_fp_hi) Then
            m_fp_hi = Value
            Changed()
         End If
      End Set
   End Property
   Public Property fuelp_rdg() As Integer
      Get
         Return m_fuelp_rdg
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_fuelp_rdg) Then
            m_fuelp_rdg = Value
            Changed()
         End If
      End Set
   End Property
   Public Property gpscode() As Integer
      Get
         Return m_gpscode
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_gpscode) Then
            ' Only the low three bits are kept, so assigning 9 stores 1. As with carbfilt, the
            ' difference test uses the unmasked value.
            m_gpscode = (Value And &H7)
            Changed()
         End If
      End Set
   End Property
   Public Property hp_c() As Integer
      Get
         Return m_hp_c
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_hp_c) Then
            m_hp_c = Value
            Changed()
         End If
      End Set
   End Property
   Public Property kf1() As Integer
      Get
         Return m_kf1
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_kf1) Then
            m_kf1 = Value
            Changed()
         End If
      End Set
   End Property
   Public Property amps1_rdg() As Integer
      Get
         Return m_amps1_rdg
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_amps1_rdg) Then
            m_amps1_rdg = Value
            Changed()
         End If
      End Set
   End Property
   Public Property low_end() As Integer
      Get
         Return m_low_end
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_low_end) Then
            m_low_end = Value
            Changed()
         End If
      End Set
   End Property
   Public Property low_rem() As Integer
      Get
         ' Raw word multiplied by 10 on load and divided by 10 on save; for example raw 15 reads
         ' as 150.
         Return m_low_rem
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_low_rem) Then
            m_low_rem = Value
            Changed()
         End If
      End Set
   End Property
   Public Property main_tank() As Integer
      Get
         Return m_main_tank
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_main_tank) Then
            m_main_tank = Value
            Changed()
         End If
      End Set
   End Property
   Public Property map_lim() As Integer
      Get
         ' Raw word multiplied by 5, with the same rounding on save as amp_lim.
         Return m_map_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_map_lim) Then
            m_map_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property map_low_lim() As Integer
      Get
         ' Multiplied by 5 like map_lim, but only present in arrays longer than 180 bytes; on the
         ' 180-byte layout it stays 0.
         Return m_map_low_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_map_low_lim) Then
            m_map_low_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property map_rdg() As Integer
      Get
         Return m_map_rdg
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_map_rdg) Then
            m_map_rdg = Value
            Changed()
         End If
      End Set
   End Property
   Public Property map_val() As Integer
      Get
         Return m_map_val
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_map_val) Then
            m_map_val = Value
            Changed()
         End If
      End Set
   End Property
   Public Property tail_no() As String
      Get
         Return m_tail_no
      End Get
      Set(ByVal Value As String)
         If (Value <> m_tail_no) Then
            ' Pads to at least 8 characters with underscores and turns spaces into underscores;
            ' for example "AB 12" becomes "AB_12___". Longer values are kept whole here, but
            ' PutString saves only the first 8 characters.
            m_tail_no = Value.PadRight(8, "_"c).Replace(" ", "_")
            Changed()
         End If
      End Set
   End Property
   Public Property oat_adj() As Integer
      Get
         Return m_oat_adj
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_oat_adj) Then
            m_oat_adj = Value
            Changed()
         End If
      End Set
   End Property
   Public Property oilt_lo() As Integer
      Get
         ' First byte of oil_lo_n_hi multiplied by 5; oilt_hi uses the second byte with the same
         ' factor.
         Return m_oilt_lo
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_oilt_lo) Then
            m_oilt_lo = Value
            Changed()
         End If
      End Set
   End Property
   Public Property oilt_hi() As Integer
      Get
         Return m_oilt_hi
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_oilt_hi) Then
            m_oilt_hi = Value
            Changed()
         End If
      End Set
   End Property
   Public Property oilp_lo() As Integer
      Get
         ' Raw byte of oilp_lo_n_hi with no scaling, so the range is 0 to 255.
         Return m_oilp_lo
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_oilp_lo) Then
            m_oilp_lo = Value
            Changed()
         End If
      End Set
   End Property
   Public Property oilp_hi() As Integer
      Get
         Return m_oilp_hi
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_oilp_hi) Then
            m_oilp_hi = Value
            Changed()
         End If
      End Set
   End Property
   Public Property oilp_rdg() As Integer
      Get
         Return m_oilp_rdg
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_oilp_rdg) Then
            m_oilp_rdg = Value
            Changed()
         End If
      End Set
   End Property
   Public Property amps2_rdg() As Integer
      Get
         Return m_amps2_rdg
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_amps2_rdg) Then
            m_amps2_rdg = Value
            Changed()
         End If
      End Set
   End Property
   Public Property orig_tit() As Integer
      Get
         Return m_orig_tit
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_orig_tit) Then
            m_orig_tit = Value
            Changed()
         End If
      End Set
   End Property
   Public Property p5v_rdg() As Integer
      Get
         Return m_p5v_rdg
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_p5v_rdg) Then
            m_p5v_rdg = Value
            Changed()
         End If
      End Set
   End Property
   Public Property rectime() As Integer
      Get
         ' Raw word multiplied by 2. Saving divides by 2 and rounds halves to even, so 5 is
         ' written as 2 and reads back as 4, while 7 is written as 4 and reads back as 8.
         Return m_rectime
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_rectime) Then
            m_rectime = Value
            Changed()
         End If
      End Set
   End Property
   Public Property rpm_hi() As Integer
      Get
         ' Raw word multiplied by 10; for example raw 270 reads as 2700. Values that are not
         ' multiples of 10 round on save.
         Return m_rpm_hi
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_rpm_hi) Then
            m_rpm_hi = Value
            Changed()
         End If
      End Set
   End Property
   Public Property rpm_hobs() As Integer
      Get
         ' Same multiply-by-10 scaling as rpm_hi.
         Return m_rpm_hobs
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_rpm_hobs) Then
            m_rpm_hobs = Value
            Changed()
         End If
      End Set
   End Property
   Public Property rpm_lim() As Integer
      Get
         ' Same multiply-by-10 scaling as rpm_hi.
         Return m_rpm_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_rpm_lim) Then
            m_rpm_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property scanrate() As Integer
      Get
         Return m_scanrate
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_scanrate) Then
            m_scanrate = Value
            Changed()
         End If
      End Set
   End Property
   Public Property hpwr_val() As Integer
      Get
         Return m_hpwr_val
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_hpwr_val) Then
            m_hpwr_val = Value
            Changed()
         End If
      End Set
   End Property
   Public Property hi_tit() As Integer
      Get
         ' First byte of tit_n_cld multiplied by 10. Above 2550 the byte wraps on save: 3000
         ' becomes 300, is stored as 44, and reads back as 440.
         Return m_hi_tit
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_hi_tit) Then
            m_hi_tit = Value
            Changed()
         End If
      End Set
   End Property
   Public Property fuel_sensor_type() As FS_TYPE
      Get
         ' The Integer store only ever receives FS_TYPE (Byte) values from the setter and the
         ' constructor, so CByte stays in range. Unnamed codes such as 7 pass through unchanged.
         Return CByte(m_fs_type)
      End Get
      Set(ByVal Value As FS_TYPE)
         If (Value <> m_fs_type) Then
            m_fs_type = Value
            Changed()
         End If
      End Set
   End Property
   Public Property fuel_sensor_pts() As Integer
      Get
         ' Raw second byte of typ_n_pts, stored with no scaling.
         Return m_fs_pts
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_fs_pts) Then
            m_fs_pts = Value
            Changed()
         End If
      End Set
   End Property
   Public Property units_idx() As Integer
      Get
         Return m_units_idx
      End Get
      Set(ByVal Value As Integer)
         ' Accepts only 0 to 3 and silently ignores anything else. Because the constructor loads
         ' through this setter, a raw word of 7 leaves the field at 0, which selects the fuel
         ' factor 10.
         If ((Value <> m_units_idx) And ((Value > -1) And (Value < 4))) Then
            m_units_idx = Value
            Changed()
         End If
      End Set
   End Property
   Public Property kf2() As Integer
      Get
         Return m_kf2
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_kf2) Then
            m_kf2 = Value
            Changed()
         End If
      End Set
   End Property
   Public Property AC_Type() As String
      Get
         Return m_AC_TYPE
      End Get
      Set(ByVal Value As String)
         If (Value <> m_AC_TYPE) Then
            m_AC_TYPE = Value
            Changed()
         End If
      End Set
   End Property
   ''' <summary>
   ''' True for a Grob aircraft type; GetLabel then gives the fuel and oil gauges the Grob panel's
   ''' short names.
   ''' </summary>
   Public ReadOnly Property GROB_Display() As Boolean
      Get
         ' Trims and upper-cases the stored type before testing the prefix, so leading blanks and
         ' letter case do not matter. A Nothing type gives False.
         Return m_AC_TYPE IsNot Nothing AndAlso m_AC_TYPE.Trim.ToUpper.StartsWith("GROB")
      End Get
   End Property
   Public Property FuelCalState() As FUEL_CAL_STATE
      Get
         Return m_FuelCalState
      End Get
      Set(ByVal Value As FUEL_CAL_STATE)
         If (Value <> m_FuelCalState) Then
            m_FuelCalState = Value
            Changed()
         End If
      End Set
   End Property
   Public Property FuelBalAlarm() As Integer
      Get
         ' Raw byte at fuel_cfg_n_bal + 1, stored without scaling.
         Return m_fuel_bal_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_fuel_bal_lim) Then
            m_fuel_bal_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property FuelCfgBits() As Integer
      Get
         ' The getter exposes only the upper nibble, the four tank switch bits. The setter
         ' compares against that nibble and keeps the low nibble, so LVLL_ALARM and LVLR_ALARM
         ' stay as they are.
         Return m_fuel_cfg_bits And &HF0
      End Get
      Set(ByVal Value As Integer)
         If (Value <> (m_fuel_cfg_bits And &HF0)) Then
            ' Keeps the stored low nibble and takes the upper bits from Value. For example, stored
            ' &H8C set to &H40 gives &HC Or &H40 = &H4C, and the alarm bits 3 and 2 survive.
            m_fuel_cfg_bits = (m_fuel_cfg_bits And &HF) Or Value
            Changed()
         End If
      End Set
   End Property
   Public Property LVLL_Alarm_Enable() As Boolean
      Get
         ' A nonzero masked result converts to True. The setter goes through SetBitVal, which
         ' touches only bit 3, so the switch bits are kept.
         Return (m_fuel_cfg_bits And FUEL_CfgBits.LVLL_ALARM)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(m_fuel_cfg_bits, FUEL_CfgBits.LVLL_ALARM, Value)
      End Set
   End Property
   Public Property LVLR_Alarm_Enable() As Boolean
      Get
         ' Same as LVLL_Alarm_Enable but for bit 2.
         Return (m_fuel_cfg_bits And FUEL_CfgBits.LVLR_ALARM)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(m_fuel_cfg_bits, FUEL_CfgBits.LVLR_ALARM, Value)
      End Set
   End Property
   Public Property ff_lo() As Integer
      Get
         Return m_ff_lo
      End Get
      Set(ByVal Value As Integer)
         ' Accepts a change only when EDM_Version is above 105, i.e. for data from the 210-, 268-
         ' or 468-byte layouts. Parameterless instances leave EDM_Version at 0 and ignore
         ' assignments. The constructor writes m_ff_lo directly and so is not affected.
         If ((Value <> m_ff_lo) And (EDM_Version > 105)) Then
            m_ff_lo = Value
            Changed()
         End If
      End Set
   End Property
   Public Property ff_hi() As Integer
      Get
         Return m_ff_hi
      End Get
      Set(ByVal Value As Integer)
         ' Same version gate as ff_lo.
         If ((Value <> m_ff_hi) And (EDM_Version > 105)) Then
            m_ff_hi = Value
            Changed()
         End If
      End Set
   End Property
   Public Property amps_shunt() As Integer
      Get
         Return m_amps_shunt
      End Get
      Set(ByVal Value As Integer)
         If ((Value <> m_amps_shunt)) Then
            m_amps_shunt = Value
            Changed()
         End If
      End Set
   End Property
   Public Property cdt_limit() As Integer
      Get
         Return m_cdt_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_cdt_lim) Then
            m_cdt_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property ITT_lim() As Integer
      Get
         Return m_itt_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_itt_lim) Then
            m_itt_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property Torque_lim() As Integer
      Get
         Return m_trq_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_trq_lim) Then
            m_trq_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property Ng_constant() As Integer
      Get
         Return m_Ng_constant
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_Ng_constant) Then
            m_Ng_constant = Value
            Changed()
         End If
      End Set
   End Property
   Public Property Ng_hi_lim() As Integer
      Get
         Return m_Ng_hi_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_Ng_hi_lim) Then
            m_Ng_hi_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property Ng_lo_lim() As Integer
      Get
         Return m_Ng_lo_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_Ng_lo_lim) Then
            m_Ng_lo_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property Np_tach_val() As Integer
      Get
         Return m_Np_tachval
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_Np_tachval) Then
            m_Np_tachval = Value
            Changed()
         End If
      End Set
   End Property
   Public Property Np_100pct_rpm() As Integer
      Get
         Return m_Np_100pct
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_Np_100pct) Then
            m_Np_100pct = Value
            Changed()
         End If
      End Set
   End Property
   Public Property Np_lim() As Integer
      Get
         Return m_n2_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_n2_lim) Then
            m_n2_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property amps_caution() As Integer
      Get
         ' This caution setter and the others below store a differing value without calling
         ' Changed, so these edits raise no CfgChanged.
         Return m_amps_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_amps_caution) Then
            m_amps_caution = Value
         End If
      End Set
   End Property
   Public Property bal_caution() As Integer
      Get
         Return m_bal_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_bal_caution) Then
            m_bal_caution = Value
         End If
      End Set
   End Property
   Public Property bus_caution() As Integer
      Get
         Return m_bus_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_bus_caution) Then
            m_bus_caution = Value
         End If
      End Set
   End Property
   Public Property cdt_caution() As Integer
      Get
         Return m_cdt_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_cdt_caution) Then
            m_cdt_caution = Value
         End If
      End Set
   End Property
   Public Property cht_caution() As Integer
      Get
         Return m_cht_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_cht_caution) Then
            m_cht_caution = Value
         End If
      End Set
   End Property
   Public Property cld_caution() As Integer
      Get
         Return m_cld_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_cld_caution) Then
            m_cld_caution = Value
         End If
      End Set
   End Property
   Public Property dif_caution() As Integer
      Get
         Return m_dif_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_dif_caution) Then
            m_dif_caution = Value
         End If
      End Set
   End Property
   Public Property end_caution() As Integer
      Get
         Return m_end_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_end_caution) Then
            m_end_caution = Value
         End If
      End Set
   End Property
   Public Property ff_caution() As Integer
      Get
         Return m_ff_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_ff_caution) Then
            m_ff_caution = Value
         End If
      End Set
   End Property
   Public Property fp_caution() As Integer
      Get
         Return m_fp_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_fp_caution) Then
            m_fp_caution = Value
         End If
      End Set
   End Property
   Public Property map_caution() As Integer
      Get
         Return m_map_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_map_caution) Then
            m_map_caution = Value
         End If
      End Set
   End Property
   Public Property oilt_caution() As Integer
      Get
         Return m_oilt_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_oilt_caution) Then
            m_oilt_caution = Value
         End If
      End Set
   End Property
   Public Property oilp_caution() As Integer
      Get
         Return m_oilp_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_oilp_caution) Then
            m_oilp_caution = Value
         End If
      End Set
   End Property
   Public Property rem_caution() As Integer
      Get
         Return m_rem_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_rem_caution) Then
            m_rem_caution = Value
         End If
      End Set
   End Property
   Public Property rpm_caution() As Integer
      Get
         Return m_rpm_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_rpm_caution) Then
            m_rpm_caution = Value
         End If
      End Set
   End Property
   Public Property tit_caution() As Integer
      Get
         Return m_tit_caution
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_tit_caution) Then
            m_tit_caution = Value
         End If
      End Set
   End Property
   Public Property LowLVLLAlarm() As Integer
      Get
         ' Reports 0 for versions below 107 and for version 107 builds below 776. For example
         ' version 107 build 700 gives 0, while build 776 returns the stored limit. An instance
         ' built without data has EDMVersion 0 and reads 0 here whatever was assigned.
         If (EDMVersion < 107) Then
            Return 0
         ElseIf (EDMVersion = 107 And EDMBuildNo < 776) Then
            Return 0
         Else
            Return m_LVLL_lim
         End If
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_LVLL_lim) Then
            m_LVLL_lim = Value
            Changed()
         End If
      End Set
   End Property
   Public Property LowLVLRAlarm() As Integer
      Get
         Return m_LVLR_lim
      End Get
      Set(ByVal Value As Integer)
         If (Value <> m_LVLR_lim) Then
            m_LVLR_lim = Value
            Changed()
         End If
      End Set
   End Property
#End Region
#Region " array data "
   Public Property CHT_Enabled(ByVal Cyl As Integer) As Boolean
      Get
      ' Cylinder 0 asks whether any CHT is enabled. Cylinders 1 to 5 live in cfg0 and 6 to 9 in
      ' cfg1. Any other number falls out of the Select, and the getter returns False.
      Select Case Cyl
         Case 0
            ' Ors the two masked words, so a single enabled cylinder anywhere makes the result
            ' True; for example only CHT7 set (cfg1 &H2) is enough.
            Return IIf((cfg0 And (Cfg0Bits.CHT_Any_Enabled) Or (cfg1 And Cfg1Bits.CHT_Any_Enabled)), True, False)
         Case 1
            Return IIf(cfg0 And Cfg0Bits.CHT1_Enable, True, False)
         Case 2
            Return IIf(cfg0 And Cfg0Bits.CHT2_Enable, True, False)
         Case 3
            Return IIf(cfg0 And Cfg0Bits.CHT3_Enable, True, False)
         Case 4
            Return IIf(cfg0 And Cfg0Bits.CHT4_Enable, True, False)
         Case 5
            Return IIf(cfg0 And Cfg0Bits.CHT5_Enable, True, False)
         Case 6
            Return IIf(cfg1 And Cfg1Bits.CHT6_Enable, True, False)
         Case 7
            Return IIf(cfg1 And Cfg1Bits.CHT7_Enable, True, False)
         Case 8
            Return IIf(cfg1 And Cfg1Bits.CHT8_Enable, True, False)
         Case 9
            Return IIf(cfg1 And Cfg1Bits.CHT9_Enable, True, False)
      End Select
      End Get
      Set(ByVal enabled As Boolean)
      ' No case 0: the "any" flag can only be derived, not assigned. Cylinders outside 1 to 9 are
      ' ignored.
      Select Case Cyl
         Case 1
            SetBitVal(cfg0, Cfg0Bits.CHT1_Enable, enabled)
         Case 2
            SetBitVal(cfg0, Cfg0Bits.CHT2_Enable, enabled)
         Case 3
            SetBitVal(cfg0, Cfg0Bits.CHT3_Enable, enabled)
         Case 4
            SetBitVal(cfg0, Cfg0Bits.CHT4_Enable, enabled)
         Case 5
            SetBitVal(cfg0, Cfg0Bits.CHT5_Enable, enabled)
         Case 6
            SetBitVal(cfg1, Cfg1Bits.CHT6_Enable, enabled)
         Case 7
            SetBitVal(cfg1, Cfg1Bits.CHT7_Enable, enabled)
         Case 8
            SetBitVal(cfg1, Cfg1Bits.CHT8_Enable, enabled)
         Case 9
            SetBitVal(cfg1, Cfg1Bits.CHT9_Enable, enabled)
      End Select
      End Set
   End Property

   Public Property EGT_Enabled(ByVal Cyl As Byte) As Boolean
      Get
      ' All nine EGT bits are in cfg0, and Cyl 0 tests the EGT_Any_Enabled union. Numbers above 9
      ' return False.
      Select Case Cyl
         Case 0
            Return IIf(cfg0 And Cfg0Bits.EGT_Any_Enabled, True, False)
         Case 1
            Return IIf(cfg0 And Cfg0Bits.EGT1_Enable, True, False)
         Case 2
            Return IIf(cfg0 And Cfg0Bits.EGT2_Enable, True, False)
         Case 3
            Return IIf(cfg0 And Cfg0Bits.EGT3_Enable, True, False)
         Case 4
            Return IIf(cfg0 And Cfg0Bits.EGT4_Enable, True, False)
         Case 5
            Return IIf(cfg0 And Cfg0Bits.EGT5_Enable, True, False)
         Case 6
            Return IIf(cfg0 And Cfg0Bits.EGT6_Enable, True, False)
         Case 7
            Return IIf(cfg0 And Cfg0Bits.EGT7_Enable, True, False)
         Case 8
            Return IIf(cfg0 And Cfg0Bits.EGT8_Enable, True, False)
         Case 9
            Return IIf(cfg0 And Cfg0Bits.EGT9_Enable, True, False)
      End Select
      End Get
      Set(ByVal enabled As Boolean)
      Select Case Cyl
         Case 1
            SetBitVal(cfg0, Cfg0Bits.EGT1_Enable, enabled)
         Case 2
            SetBitVal(cfg0, Cfg0Bits.EGT2_Enable, enabled)
         Case 3
            SetBitVal(cfg0, Cfg0Bits.EGT3_Enable, enabled)
         Case 4
            SetBitVal(cfg0, Cfg0Bits.EGT4_Enable, enabled)
         Case 5
            SetBitVal(cfg0, Cfg0Bits.EGT5_Enable, enabled)
         Case 6
            SetBitVal(cfg0, Cfg0Bits.EGT6_Enable, enabled)
         Case 7
            SetBitVal(cfg0, Cfg0Bits.EGT7_Enable, enabled)
         Case 8
            SetBitVal(cfg0, Cfg0Bits.EGT8_Enable, enabled)
         Case 9
            SetBitVal(cfg0, Cfg0Bits.EGT9_Enable, enabled)
      End Select
      End Set
   End Property
   Public Property Amp1_Enable() As Boolean
      Get
         Return (cfg0 And (Cfg0Bits.AMP1_Enable))
      End Get
      Set(ByVal Value As Boolean)
         cfg0 = (cfg0 And (Not Cfg0Bits.AMP1_Enable)) Xor IIf(Value, Cfg0Bits.AMP1_Enable, 0)
      End Set
   End Property
   Public Property Bat1_Enable() As Boolean
      Get
         Return (cfg0 And (Cfg0Bits.BAT1_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg0, Cfg0Bits.BAT1_Enable, Value)
      End Set
   End Property
   Public Property FuelP_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.FUELP_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.FUELP_Enable, Value)
      End Set
   End Property
   Public Property MAP_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.MAP_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.MAP_Enable, Value)
      End Set
   End Property
   Public Property OilP_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.OILP_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.OILP_Enable, Value)
      End Set
   End Property
   Public Property EGT_Is_F() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.EGT_Is_F))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.EGT_Is_F, Value)
      End Set
   End Property
   Public Property FuelF_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.FUELF_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.FUELF_Enable, Value)
      End Set
   End Property
   Public Property RPM_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.RPM_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.RPM_Enable, Value)
      End Set
   End Property
   Public Property OAT_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.OAT_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.OAT_Enable, Value)
      End Set
   End Property
   Public Property IAT_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.IAT_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.IAT_Enable, Value)
      End Set
   End Property
   Public Property CRB_Enable() As Boolean
      Get
         Return (cfg7 And (Cfg7Bits.CRB_ENABLE))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg7, Cfg7Bits.CRB_ENABLE, Value)
      End Set
   End Property
   Public Property CDT_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.CDT_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.CDT_Enable, Value)
      End Set
   End Property
   Public Property TIT1_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.TIT1_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.TIT1_Enable, Value)
      End Set
   End Property
   Public Property TIT2_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.TIT2_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.TIT2_Enable, Value)
      End Set
   End Property
   Public Property OilT_Enable() As Boolean
      Get
         Return (cfg1 And (Cfg1Bits.OILT_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg1, Cfg1Bits.OILT_Enable, Value)
      End Set
   End Property
   Public Property Cylinders_For_RPM() As Integer
      Get
         ' Upper byte of cfg2; for example cfg2 &H0614 gives 6.
         Return ((cfg2 And (Cfg2Bits.Cyls_For_RPM)) >> 8I)
      End Get
      Set(ByVal Value As Integer)
         If (cfg2 And Cfg2Bits.Cyls_For_RPM) <> Value << 8I Then
            ' Clears the upper byte and adds the shifted count. For example cfg2 &H0614 with value
            ' 4 becomes &H0014 + &H0400 = &H0414. The change test before it compares the shifted
            ' value, so an equal count raises no event.
            cfg2 = (cfg2 And (Not Cfg2Bits.Cyls_For_RPM)) + (Value << 8I)
            Changed()
         End If
      End Set
   End Property
   Public Property CHT_Type_J_Probe() As Boolean
      Get
         Return (cfg2 And Cfg2Bits.CHT_Type_J_Probe)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg2, Cfg2Bits.CHT_Type_J_Probe, Value)
      End Set
   End Property
   Public Property Bat2_Enable() As Boolean
      Get
         Return (cfg2 And Cfg2Bits.BAT2_Enable)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg2, Cfg2Bits.BAT2_Enable, Value)
      End Set
   End Property
   Public Property Amp2_Enable() As Boolean
      Get
         Return (cfg2 And Cfg2Bits.Amp2_Enable)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg2, Cfg2Bits.Amp2_Enable, Value)
      End Set
   End Property
   Public Property LVLL_Enable() As Boolean
      Get
         Return (cfg2 And Cfg2Bits.LVLL_Enable)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg2, Cfg2Bits.LVLL_Enable, Value)
      End Set
   End Property
   Public Property LVLR_Enable() As Boolean
      Get
         Return (cfg2 And Cfg2Bits.LVLR_Enable)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg2, Cfg2Bits.LVLR_Enable, Value)
      End Set
   End Property
    Public Property LVLL_Aux_Enable() As Boolean
        Get
            ' Lives in cfg10, so it is loaded and saved only for arrays longer than 180 bytes.
            Return (cfg10 And Cfg10Bits.LVLL_Aux_Enable)
        End Get
        Set(ByVal Value As Boolean)
            SetBitVal(cfg10, Cfg10Bits.LVLL_Aux_Enable, Value)
        End Set
    End Property
    Public Property LVLR_Aux_Enable() As Boolean
        Get
            Return (cfg10 And Cfg10Bits.LVLR_Aux_Enable)
        End Get
        Set(ByVal Value As Boolean)
            SetBitVal(cfg10, Cfg10Bits.LVLR_Aux_Enable, Value)
        End Set
    End Property
   Public Property Turbine_EDM() As Boolean
      Get
         Return (cfg2 And Cfg2Bits.Turbine_EDM)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg2, Cfg2Bits.Turbine_EDM, Value)
      End Set
   End Property
   Public Property Ng_Enable() As Boolean
      Get
         Return (cfg2 And Cfg2Bits.Ng_Enable)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg2, Cfg2Bits.Ng_Enable, Value)
      End Set
   End Property
   Public Property Np_Enable() As Boolean
      Get
         Return (cfg2 And Cfg2Bits.Np_Enable)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg2, Cfg2Bits.Np_Enable, Value)
      End Set
   End Property
   Public Property FP_SEL2() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.FP_SEL2)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.FP_SEL2, Value)
      End Set
   End Property
   Public Property EGT_In_Ones() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.EGT_In_Ones)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.EGT_In_Ones, Value)
      End Set
   End Property
   Public Property OAT_Is_F() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.OAT_Is_F)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.OAT_Is_F, Value)
      End Set
   End Property
   Public Property ITT_Enable() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.ITT_Enable)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.ITT_Enable, Value)
      End Set
   End Property
   Public Property Trip_Fuel_Mode() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.Trip_Mode)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.Trip_Mode, Value)
      End Set
   End Property
   Public Property Carbureted() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.Carbureted)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.Carbureted, Value)
      End Set
   End Property
   Public Property Amp1_Charge_Mode() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.AMP1_Charge_Mode)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.AMP1_Charge_Mode, Value)
      End Set
   End Property
   Public Property Amp2_Charge_Mode() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.Amp2_Charge_Mode)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.Amp2_Charge_Mode, Value)
      End Set
   End Property
   Public Property Torque_Enable() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.Torque_Enable)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.Torque_Enable, Value)
      End Set
   End Property
   Public Property ShowStats() As Boolean
      Get
         ' The LCD_Cfg flags here and below each map to one LCD_CfgBits mask. The constructor
         ' clears the whole word after loading when Globals.AutoLoad is set, so they then read
         ' False until set again.
         Return (LCD_Cfg And LCD_CfgBits.SHOW_STATS)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.SHOW_STATS, Value)
      End Set
   End Property
   Public Property NoSmoothing() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.NO_SMOOTHING)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.NO_SMOOTHING, Value)
      End Set
   End Property
   Public Property MIRORO_Display() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.MIRORO_DISPLAY)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.MIRORO_DISPLAY, Value)
      End Set
   End Property
   Public Property MIRORO_EGT_In_F() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.MIRORO_EGT_F)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.MIRORO_EGT_F, Value)
      End Set
   End Property
   Public Property Display12HourClock() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.TWELVE_HR_CLOCK)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.TWELVE_HR_CLOCK, Value)
      End Set
   End Property
   Public Property DisplayDebug() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.DEBUG_MSGS)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.DEBUG_MSGS, Value)
      End Set
   End Property
   Public Property DisplayForeAftTanks() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.FORE_AFT_TANKS)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.FORE_AFT_TANKS, Value)
      End Set
   End Property
   Public Property DisplayOption6() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.OPTION_BIT_6)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.OPTION_BIT_6, Value)
      End Set
   End Property
   Public Property DisplayOption7() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.OPTION_BIT_7)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.OPTION_BIT_7, Value)
      End Set
   End Property
   Public Property DisplayOption8() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.OPTION_BIT_8)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.OPTION_BIT_8, Value)
      End Set
   End Property
   Public Property DisplayOption9() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.OPTION_BIT_9)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.OPTION_BIT_9, Value)
      End Set
   End Property
   Public Property DisplayCenterTank() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.CENTER_TANK)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.CENTER_TANK, Value)
      End Set
   End Property
   Public Property DisplayOption11() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.OPTION_BIT_11)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.OPTION_BIT_11, Value)
      End Set
   End Property
   Public Property DisplayTwinLabels() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.TWIN_PAIR)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.TWIN_PAIR, Value)
      End Set
   End Property
   Public Property DisplayOption14() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.OPTION_BIT_14)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.OPTION_BIT_14, Value)
      End Set
   End Property
   Public Property DisplayOption15() As Boolean
      Get
         Return (LCD_Cfg And LCD_CfgBits.OPTION_BIT_15)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(LCD_Cfg, LCD_CfgBits.OPTION_BIT_15, Value)
      End Set
   End Property

   Public ReadOnly Property Blind_EDM_enable() As Boolean
      Get
         ' Read-only: this bit can change only when cfg7 itself is assigned or loaded.
         Return (cfg7 And Cfg7Bits.BLIND_ENABLE)      ' mask specific 1 BLIND bit!
      End Get
   End Property
   Public Property TwinLeft() As Boolean
      Get
         Return (cfg7 And Cfg7Bits.TWIN_LEFT)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg7, Cfg7Bits.TWIN_LEFT, Value)
      End Set
   End Property
   Public Property TwinRight() As Boolean
        Get
            Return (cfg7 And Cfg7Bits.TWIN_RIGHT)
        End Get
        Set(ByVal Value As Boolean)
            SetBitVal(cfg7, Cfg7Bits.TWIN_RIGHT, Value)
        End Set
    End Property
    Public ReadOnly Property LCD_enable() As Boolean
        Get
            ' Read-only like Blind_EDM_enable; the bit changes only through cfg3 itself.
            Return (cfg3 And Cfg3Bits.LCD_Enable)      ' mask single bit
        End Get
    End Property
    Public ReadOnly Property TELVERIA_Datastream_Enable() As Boolean
        Get
            Return (cfg3 And Cfg3Bits.TELVERIA_Data_Enable)      ' mask single bit
        End Get
    End Property
     Public Property Differential_Fuel_Enable() As Boolean
      Get
         Return (cfg3 And (Cfg3Bits.Differential_Fuel_Flow))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.Differential_Fuel_Flow, Value)
      End Set
   End Property
   Public Property Diesel_Enable() As Boolean
      Get
         Return (cfg3 And (Cfg3Bits.Diesel_Enable))
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.Diesel_Enable, Value)
      End Set
   End Property
   Public Property Original_TIT() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.Original_TIT)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.Original_TIT, Value)
      End Set
   End Property
   Public Property FP_SEL1() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.FP_SEL1)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.FP_SEL1, Value)
      End Set
   End Property
   Public Property FP_SEL0() As Boolean
      Get
         Return (cfg3 And Cfg3Bits.FP_SEL0)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg3, Cfg3Bits.FP_SEL0, Value)
      End Set
   End Property
   ''' <summary> Returns the pressure transducer selection </summary>
   ''' <remarks>0=None, 1=Fuel, 2=A/C AUX, 3=Vacuum, 4=Hydraulic </remarks>
   Public Property FPTransducer() As Integer
      Get
         ' Returns 0 while fuel pressure is off; otherwise it returns the three selector bits read
         ' as a binary number, plus 1, giving 1 to 8.
         If FuelP_Enable = True Then
            Dim x As Integer
            If (FP_SEL0 = True) Then x += 1
            If (FP_SEL1 = True) Then x += 2
            If (FP_SEL2 = True) Then x += 4
            ' For example FP_SEL0 and FP_SEL1 set with FP_SEL2 clear give x = 3 and a result of 4.
            Return x + 1
         End If
         Return 0
      End Get
      Set(ByVal value As Integer)
         ' Maps each selection back onto the selector bits, the inverse of the getter for 1 to 5.
         ' The getter can also return 6 to 8, which this setter cannot write.
         Select Case value
            ' Selection 0 clears all three selectors and also turns FuelP_Enable off, so the
            ' getter returns 0.
            Case 0
               FP_SEL0 = False
               FP_SEL1 = False
               FP_SEL2 = False
               FuelP_Enable = False
            ' Cases 1 to 5 rewrite only the selector bits and leave FuelP_Enable as it is.
            ' Choosing 1 while fuel pressure is off therefore still reads back 0 until
            ' FuelP_Enable is set.
            Case 1
               FP_SEL0 = False
               FP_SEL1 = False
               FP_SEL2 = False
            Case 2
               FP_SEL0 = True
               FP_SEL1 = False
               FP_SEL2 = False
            Case 3
               FP_SEL0 = False
               FP_SEL1 = True
               FP_SEL2 = False
            Case 4
               FP_SEL0 = True
               FP_SEL1 = True
               FP_SEL2 = False
            Case 5
               FP_SEL0 = False
               FP_SEL1 = False
               FP_SEL2 = True
            Case Else
               ' Any value outside 0 to 5 changes no bits; it only writes a debug message.
               DbgOut("Internal Error!  Invalid fuel pressure transducer selection")
         End Select
      End Set
   End Property
   Public Property AMP1_Primary() As Boolean
      Get
         ' This getter and every *_Primary getter below return False when cfg7's primary bit is
         ' clear, whatever bit is stored. The setters write the bit regardless, so a stored True
         ' shows again once IsPrimary turns True.
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.AMP1_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.AMP1_Primary, Value)
      End Set
   End Property
   Public Property AMP2_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.AMP2_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.AMP2_Primary, Value)
      End Set
   End Property
   Public Property BUS1_Hi_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.BUS1_Hi_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.BUS1_Hi_Primary, Value)
      End Set
   End Property
   Public Property BUS2_Hi_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.BUS2_Hi_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.BUS2_Hi_Primary, Value)
      End Set
   End Property
   Public Property BUS1_Lo_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.BUS1_Lo_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.BUS1_Lo_Primary, Value)
      End Set
   End Property
   Public Property BUS2_Lo_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.BUS2_Lo_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.BUS2_Lo_Primary, Value)
      End Set
   End Property
   Public Property REQ_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.REQ_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.REQ_Primary, Value)
      End Set
   End Property
   Public Property OILP_Lo_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.OILP_Lo_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.OILP_Lo_Primary, Value)
      End Set
   End Property
   Public Property OILP_Hi_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.OILP_Hi_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.OILP_Hi_Primary, Value)
      End Set
   End Property
   Public Property OILT_Lo_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.OILT_Lo_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.OILT_Lo_Primary, Value)
      End Set
   End Property
   Public Property OILT_Hi_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.OILT_Hi_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.OILT_Hi_Primary, Value)
      End Set
   End Property
   Public Property OAT_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.OAT_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.OAT_Primary, Value)
      End Set
   End Property
   Public Property Np_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.Np_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.Np_Primary, Value)
      End Set
   End Property
   Public Property Ng_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.Ng_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.Ng_Primary, Value)
      End Set
   End Property
   Public Property MIN_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.MIN_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.MIN_Primary, Value)
      End Set
   End Property
   Public Property MAP_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.MAP_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.MAP_Primary, Value)
      End Set
   End Property
   Public Property LVLR_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.LVLR_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.LVLR_Primary, Value)
      End Set
   End Property
   Public Property LVLL_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.LVLL_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.LVLL_Primary, Value)
      End Set
   End Property
   Public Property ITT_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.ITT_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.ITT_Primary, Value)
      End Set
   End Property
   Public Property USD_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg6 And Cfg6Bits.USD_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg6, Cfg6Bits.USD_Primary, Value)
      End Set
   End Property
   Public Property TORQ_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg6 And Cfg6Bits.TORQ_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg6, Cfg6Bits.TORQ_Primary, Value)
      End Set
   End Property
   Public Property TIT2_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg6 And Cfg6Bits.TIT2_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg6, Cfg6Bits.TIT2_Primary, Value)
      End Set
   End Property
   Public Property TIT1_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg6 And Cfg6Bits.TIT1_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg6, Cfg6Bits.TIT1_Primary, Value)
      End Set
   End Property
   Public Property RPM_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg6 And Cfg6Bits.RPM_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg6, Cfg6Bits.RPM_Primary, Value)
      End Set
   End Property
   Public Property RES_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg6 And Cfg6Bits.RES_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg6, Cfg6Bits.RES_Primary, Value)
      End Set
   End Property
   Public Property CDT_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.CDT_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.CDT_Primary, Value)
      End Set
   End Property
   Public Property CHT_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.CHT_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.CHT_Primary, Value)
      End Set
   End Property
   Public Property CLD_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.CLD_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.CLD_Primary, Value)
      End Set
   End Property
   Public Property DIF_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.DIF_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.DIF_Primary, Value)
      End Set
   End Property
   Public Property EGT_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.EGT_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.EGT_Primary, Value)
      End Set
   End Property
   Public Property FFLW_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.FF_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.FF_Primary, Value)
      End Set
   End Property
   Public Property FP_HI_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.FP_Hi_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.FP_Hi_Primary, Value)
      End Set
   End Property
   Public Property FP_LO_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.FP_Lo_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.FP_Lo_Primary, Value)
      End Set
   End Property
   Public Property IAT_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg4 And Cfg4Bits.IAT_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg4, Cfg4Bits.IAT_Primary, Value)
      End Set
   End Property
   Public Property REM_Primary() As Boolean
      Get
         If IsPrimary = False Then Return False
         Return (cfg5 And Cfg5Bits.REM_Primary)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg5, Cfg5Bits.REM_Primary, Value)
      End Set
   End Property
   Public Property TorqueInPSI() As Boolean
      Get
         Return (cfg7 And Cfg7Bits.TORQUE_IN_PSI)
      End Get
      Set(ByVal Value As Boolean)
         SetBitVal(cfg7, Cfg7Bits.TORQUE_IN_PSI, Value)
      End Set
   End Property
   Public ReadOnly Property IsPrimary() As Boolean
      Get
         ' Reads the bit from cfg7 on each call, so the *_Primary getters follow any change to
         ' cfg7 straight away.
         Return (cfg7 And Cfg7Bits.PRIMARY_INSTRUMENT)
      End Get
   End Property
#End Region
   '=========================================================================================================================
   '   Misc properties
   '=========================================================================================================================
   Public Property PartNumber() As Integer
      Get
         Return m_OptionsSet
      End Get
      Set(ByVal Value As Integer)
         ' Both conditions must hold: Globals.AutoLoad set and FullVersion above 107832, i.e.
         ' version 107 from build 833 on or any later version. Otherwise the assignment is dropped
         ' without notice.
         If Globals.AutoLoad And FullVersion > 107832 Then
            m_OptionsSet = Value
            Changed()
         End If
      End Set
   End Property
   Public Property TankConfigID() As Integer
      Get
         Return m_TankConfigID
      End Get
      Set(ByVal Value As Integer)
         ' Same rule as PartNumber with the threshold 107883, matching the version check the
         ' constructor uses to load this field.
         If Globals.AutoLoad And FullVersion > 107883 Then
            m_TankConfigID = Value
            Changed()
         End If
      End Set
   End Property
#Region " Data accessors "
   Public Shared Function GetValue(ByRef Data() As Byte, ByVal Index As Integer) As Short
      ' Index is a CfgArgs position, and the Shared header offset is added here, so callers never
      ' include it and every instance reads with the offset last set by the byte-array
      ' constructor. Out-of-range reads, such as the aux tables on shorter layouts, return 0
      ' instead of throwing.
      Dim offset As Short = Index + CFG_DATA_OFFSET
      Try
         Return (Get16(Data(offset), Data(offset + 1S)))
      Catch ex As Exception
         Return 0S
      End Try
   End Function
   Private Function GetByte(ByRef Data() As Byte, ByVal Index As Integer) As Byte
      ' Single-byte twin of GetValue: same header offset, and 0 for an index past the end.
      Dim offset As Short = Index + CFG_DATA_OFFSET
      Try
         Return (Data(offset))
      Catch ex As Exception
         Return &H0
      End Try
   End Function
   Public Shared Sub PutValue(ByRef value As Integer, ByRef data() As Byte, ByVal Index As Integer)
      ' Writes the high byte first, then the low byte. Negative values go in as their low 16 bits,
      ' e.g. -2 as &HFF then &HFE. An index beyond the array is ignored; if only the second byte
      ' falls outside, the first is still written.
      Dim offset As Short = Index + CFG_DATA_OFFSET
      Try
         data(offset) = CByte((value >> 8) And &HFF)
         data(offset + 1S) = CByte(value And &HFF)
      Catch ex As Exception
      End Try
   End Sub
   ''' <summary>
   ''' Keeps only the low 8 bits; for example 300 is stored as 44. An index past the end of the
   ''' array is ignored.
   ''' </summary>
   Private Sub PutByte(ByRef value As Integer, ByRef data() As Byte, ByVal Index As Integer)
      Try
         Dim offset As Short = Index + CFG_DATA_OFFSET
         data(offset) = CByte(value And &HFF)
      Catch ex As Exception
      End Try
   End Sub
   Private Function GetString(ByRef Data() As Byte, ByVal index As Integer, ByVal length As Integer) As String
      Dim f As Integer
      ' Builds the text one character per byte, each byte converted with Chr, reading at most
      ' length bytes.
      Dim str_value As String = ""
      Dim offset As Short = index + CFG_DATA_OFFSET
      ' Get the 0x0000 terminated string from the data stream.  Chop off trailing zeros.
      Try
         For f = 0 To length - 1
            ' A zero byte ends the read and returns at once, before the trimming step, so "N12 "
            ' followed by 0 keeps its trailing blank. Trimming applies only when all length bytes
            ' were nonzero.
            If (Data(offset + f) = 0S) Then Return (str_value)
            str_value = str_value & Chr(Data(offset + f))
         Next
      Catch ex As Exception
         ' A read past the end of Data discards any partial text and leaves an empty string.
         str_value = ""
      End Try
      Try
         ' Strips trailing spaces one at a time; for example "N12" followed by five spaces becomes
         ' "N12". A string of spaces only ends as empty. If nothing was read, the Substring call
         ' throws and the empty catch returns the value unchanged.
         While str_value.Substring(str_value.Length - 1, 1) = " "
            If (str_value.Length > 1) Then
               str_value = str_value.Substring(0, str_value.Length - 1)
            Else
               str_value = ""
               Exit While
            End If
         End While
      Catch ex As Exception
      End Try
      Return str_value
   End Function
   '=========================================================================================================================
   '   This procedure takes a string value and puts it into the data stream.  If the string length is less
   '       than the specified length, it is left-justifed and padded with spaces.  If the string length
   '       is greater than the specified length, it is truncated.
   '=========================================================================================================================
   Private Sub PutString(ByRef str As String, ByRef Data() As Byte, ByVal index As Integer, ByVal length As Integer)
        Dim f As Integer
        Dim str_value As String = ""
        ' Writes exactly length bytes at index plus the header offset, one character code per
        ' byte.
        Dim offset As Short = index + CFG_DATA_OFFSET
        Try
            ' Copies the first length characters; longer strings are cut at length.
            For f = 0 To length - 1
                Data(offset + f) = Asc(str.Substring(f, 1))
            Next
        Catch ex As Exception
            ' Substring throws at the first position past the end of str, and f still holds that
            ' position. The rest is filled with spaces, so "N12" in 8 bytes becomes N, 1, 2 and
            ' five spaces. A Nothing string throws at f = 0 and gives 8 spaces.
            For f = f To length - 1
                Data(offset + f) = &H20S ' Space
            Next
        End Try
    End Sub
#End Region
#Region " Constructors "
   '=========================================================================================================================
   '   Empty constructor.  Sets all values to 0.
   '=========================================================================================================================
   Public Sub New()
      ' Fills only the calibration tables; every other field keeps its default (0, False or
      ' Nothing), and EDM_Version and FullVersion stay 0. This instance therefore ignores ff_lo
      ' and ff_hi assignments, and LowLVLLAlarm reads 0.
      Dim f As Short
      ' Puts a zero point into all five slots of each of the four tables, so GetTankSize, ToBytes
      ' and ToString never meet a Nothing entry.
      For f = 0 To 4
         lvl_lft(f) = New f_lvl_struct
         lvl_rht(f) = New f_lvl_struct
         lvl_lft_aux(f) = New f_lvl_struct
         lvl_rht_aux(f) = New f_lvl_struct
      Next
   End Sub
   ''' <summary>
   ''' Decodes a whole record. It picks the layout from Data.Length, loads the bit words, then the
   ''' scaled values, then the fuel tables, then the extended fields of the longer layouts. The
   ''' order matters: the bit words must precede FPTransducer, and units_idx must precede the tables
   ''' it scales. An unknown length throws before any field is loaded.
   ''' </summary>
   Public Sub New(ByVal Data() As Byte, ByVal Version As Integer, ByVal BuildNo As Integer)
      Dim f, a As Integer
      a = 1
      EDMVersion = Version
      EDMBuildNo = BuildNo
      ' For example Version 107 and BuildNo 880 give 107880, the number that the PartNumber,
      ' TankConfigID, aux-table and fuel-pressure checks compare against.
      FullVersion = (Version * 1000I) + BuildNo
      ' Payload plus header identifies the layout: 180 bytes (146 + 34), 210 (170 + 40), 268 (228
      ' + 40) or 468 (428 + 40).
      Select Case Data.Length
         Case V105_CFG_DATA_SIZE + 34
            ' CFG_DATA_OFFSET is Shared, so this choice also moves where GetValue, GetByte,
            ' PutValue and PutByte look for every other CfgData instance and for f_lvl_struct.
            CFG_DATA_OFFSET = 34
            EDM_Version = 105
         Case V106_CFG_DATA_SIZE + 40
            CFG_DATA_OFFSET = 40
            EDM_Version = 106
         ' The 268- and 468-byte layouts share the header and the version number and differ only
         ' in how far the payload reaches.
         Case V107_CFG_DATA_SIZE + 40
            CFG_DATA_OFFSET = 40
            EDM_Version = 107
         Case V107_880_CFG_DATA_SIZE + 40
            CFG_DATA_OFFSET = 40
            EDM_Version = 107
         Case Else
            ' Any other length is rejected, including a 124-byte V101 payload with either header.
            Throw New Exception("CfgData.New: Bad data size")
      End Select
      m_IsPrimary = False
      ' The bit words are copied unmodified; the decoding properties only mask these fields, so
      ' nothing else needs updating.
      cfg0 = GetValue(Data, CfgArgs.cfg0)
      cfg1 = GetValue(Data, CfgArgs.cfg1)
      cfg2 = GetValue(Data, CfgArgs.cfg2)
      cfg3 = GetValue(Data, CfgArgs.cfg3)
      ' "> 180" excludes only the 180-byte layout; for it cfg4 to cfg7 and cfg10 stay 0, and so
      ' does IsPrimary.
      If (Data.Length > 180) Then
         cfg4 = GetValue(Data, CfgArgs.cfg4)
         cfg5 = GetValue(Data, CfgArgs.cfg5)
         cfg6 = GetValue(Data, CfgArgs.cfg6)
         cfg7 = GetValue(Data, CfgArgs.cfg7)
         cfg10 = GetValue(Data, CfgArgs.cfg10)
         ' Detect duplicate pri setting caused by 2.0 bug
         ' Always show secondary in this case
         m_IsPrimary = (cfg7 And Cfg7Bits.PRIMARY_INSTRUMENT)
         ' When both twin side bits are set, both are cleared and the other bits are kept; for
         ' example cfg7 &H8003 becomes &H8000.
         If ((cfg7 And Cfg7Bits.TWIN_LEFT) <> 0) AndAlso ((cfg7 And Cfg7Bits.TWIN_RIGHT) <> 0) Then
            If (cfg7 And Cfg7Bits.TWIN_LEFT) Then
               SetBitVal(cfg7, Cfg7Bits.TWIN_LEFT, False)
            End If
            If (cfg7 And Cfg7Bits.TWIN_RIGHT) Then
               SetBitVal(cfg7, Cfg7Bits.TWIN_RIGHT, False)
            End If
         End If
      End If
      ' Values loaded through public setters pass their masks and checks (carbfilt, gpscode,
      ' tail_no padding, units_idx range) and call Changed, which reaches no handler yet because
      ' none can be attached before New returns.
      amp_lim = GetValue(Data, CfgArgs.amp_lim) * 5
      aux_tank = GetValue(Data, CfgArgs.aux_tank)

      ' Both battery limits are single bytes multiplied by 5; for example raw 24 reads as 120.
      bat_lo = GetByte(Data, CfgArgs.bat_lo_n_hi) * 5
      bat_hi = GetByte(Data, CfgArgs.bat_lo_n_hi + 1S) * 5
      carbfilt = GetValue(Data, CfgArgs.carbfilt)

      ' hi_cht is multiplied by 5 and egt_dif, the second byte of the same pair, by 10.
      hi_cht = GetByte(Data, CfgArgs.cht_n_dif) * 5
      egt_dif = GetByte(Data, CfgArgs.cht_n_dif + 1S) * 10
      '
      '  We're going to make pressure data be uniform for all varieties of transducer
      Select Case FPTransducer
         ' FPTransducer reads cfg1 and cfg3, so this Select must stay after those words are
         ' loaded. Transducers 1 and 2, and 0 (fuel pressure off) as on the write, are stored in
         ' steps of 5, giving a raw byte of 6 as 30. Transducers 3 to 8 fall to Case Else.
         Case 0, 1, 2
            '  Fuel pressure in 5 pound increments
            fp_lo = GetByte(Data, CfgArgs.fp_lo_n_hi) * 5
            ' Same five-step scaling for the high limit, so raw 20 reads as 100.
            fp_hi = GetByte(Data, CfgArgs.fp_lo_n_hi + 1S) * 5
         Case Else
            ' Other pressure sensing in 10 pound increments
            If (FullVersion < 107828 And (cfg2 And Cfg2Bits.Turbine_EDM) = 0) Then
               ' Older piston records, FullVersion below 107828 with cfg2's Turbine_EDM bit clear,
               ' store these in steps of 10; for example raw 12 reads as 120.
               fp_lo = GetByte(Data, CfgArgs.fp_lo_n_hi) * 10
               fp_hi = GetByte(Data, CfgArgs.fp_lo_n_hi + 1S) * 10
            Else
               ' Newer records and turbine records keep the byte unscaled.
               fp_lo = GetByte(Data, CfgArgs.fp_lo_n_hi)
               fp_hi = GetByte(Data, CfgArgs.fp_lo_n_hi + 1S)
            End If
      End Select

       fuelp_rdg = GetValue(Data, CfgArgs.fuelp_rdg)
      gpscode = GetValue(Data, CfgArgs.gpscode)
      hp_c = GetValue(Data, CfgArgs.hp_c)
      kf1 = GetValue(Data, CfgArgs.kf1)
      amps1_rdg = GetValue(Data, CfgArgs.amps1_rdg)
      low_end = GetValue(Data, CfgArgs.low_end)
      ' low_rem is stored in tenths-of-the-property steps: raw 15 becomes 150.
      low_rem = GetValue(Data, CfgArgs.low_rem) * 10

      ' Loaded before the tables because the factor below depends on it. An out-of-range raw value
      ' is ignored by the setter and leaves 0, which selects factor 10.
      units_idx = GetValue(Data, CfgArgs.units_idx)
      ' Units index 0 means values are stored times 10 (raw 125 gives 12.5); any other index
      ' leaves them unscaled.
      a = IIf(units_idx = 0S, 10, 1)
      For f = 0 To 4
         ' Slot f of each table starts 4 bytes after slot f - 1. The aux offsets lie past the end
         ' of anything but the 468-byte array, and there GetValue's fallback makes zero points.
         lvl_lft(f) = New f_lvl_struct(Data, CfgArgs.lvl_lft + (f * 4S), a)
         lvl_rht(f) = New f_lvl_struct(Data, CfgArgs.lvl_rht + (f * 4S), a)
         lvl_lft_aux(f) = New f_lvl_struct(Data, CfgArgs.lvl_lft_aux + (f * 4S), a)
         lvl_rht_aux(f) = New f_lvl_struct(Data, CfgArgs.lvl_rht_aux + (f * 4S), a)
      Next

      main_tank = GetValue(Data, CfgArgs.main_tank)
      map_lim = GetValue(Data, CfgArgs.map_lim) * 5
      map_rdg = GetValue(Data, CfgArgs.map_rdg)
      map_val = GetValue(Data, CfgArgs.map_val)
      ' Goes through the setter, so the 8 stored characters are padded and space-converted; for
      ' example "N12" becomes "N12_____".
      tail_no = GetString(Data, CfgArgs.tail_no, 8S)

      oat_adj = GetValue(Data, CfgArgs.oat_adj)

      oilt_lo = GetByte(Data, CfgArgs.oil_lo_n_hi) * 5
      oilt_hi = GetByte(Data, CfgArgs.oil_lo_n_hi + 1S) * 5
      oilp_lo = GetByte(Data, CfgArgs.oilp_lo_n_hi)
      oilp_hi = GetByte(Data, CfgArgs.oilp_lo_n_hi + 1S)
      oilp_rdg = GetValue(Data, CfgArgs.oilp_rdg)
      amps2_rdg = GetValue(Data, CfgArgs.amps2_rdg)

      orig_tit = GetValue(Data, CfgArgs.orig_tit)
      p5v_rdg = GetValue(Data, CfgArgs.p5v_rdg)
      eng_constant = GetValue(Data, CfgArgs.eng_constant)
      ' rectime is stored in halves of the property value: raw 30 reads as 60.
      rectime = GetValue(Data, CfgArgs.rectime) * 2
      ' The three rpm words are each multiplied by 10; for example raw 270 reads as 2700.
      rpm_hi = GetValue(Data, CfgArgs.rpm_hi) * 10
      rpm_hobs = GetValue(Data, CfgArgs.rpm_hobs) * 10
      rpm_lim = GetValue(Data, CfgArgs.rpm_lim) * 10
      scanrate = GetValue(Data, CfgArgs.scanrate)
      hpwr_val = GetValue(Data, CfgArgs.hpwr_val)
      ' hi_tit is multiplied by 10 and hi_cld, the second byte of the same pair, by 5.
      hi_tit = GetByte(Data, CfgArgs.tit_n_cld) * 10
      hi_cld = GetByte(Data, CfgArgs.tit_n_cld + 1S) * 5
      ' The byte becomes an FS_TYPE even when it is not one of the named codes.
      fuel_sensor_type = GetByte(Data, CfgArgs.typ_n_pts)
      fuel_sensor_pts = GetByte(Data, CfgArgs.typ_n_pts + 1S)
      kf2 = GetValue(Data, CfgArgs.kf2)

      If (Data.Length > 180) Then
         ' The following fields are written straight to their backing fields, so no setter checks
         ' apply; for example ff_lo is stored without the EDM_Version gate.
         m_AC_TYPE = GetString(Data, CfgArgs.aircraft_type, 20S)
         ' The whole byte is stored, so the switch bits and both alarm bits come from the record.
         m_fuel_cfg_bits = GetByte(Data, CfgArgs.fuel_cfg_n_bal)
         m_fuel_bal_lim = GetByte(Data, CfgArgs.fuel_cfg_n_bal + 1S)
         m_ff_lo = GetByte(Data, CfgArgs.ff_lo_n_hi)
         m_ff_hi = GetByte(Data, CfgArgs.ff_lo_n_hi + 1S)
         m_amps_shunt = GetValue(Data, CfgArgs.amps_shunt)
         m_trq_lim = GetValue(Data, CfgArgs.trq_lim)
         m_itt_lim = GetValue(Data, CfgArgs.itt_lim_data)
         m_Ng_constant = GetValue(Data, CfgArgs.Ng_constant)
         m_Ng_hi_lim = GetValue(Data, CfgArgs.Ng_lim)
         m_n2_lim = GetValue(Data, CfgArgs.n2_lim)

         ' Both of these limits are multiplied by 5, and ToBytes divides them by 5 again.
         m_cdt_lim = GetValue(Data, CfgArgs.cdt_lim) * 5
         m_map_low_lim = GetValue(Data, CfgArgs.map_low_lim) * 5
         m_Ng_lo_lim = GetValue(Data, CfgArgs.Ng_low_lim)
         m_Np_tachval = GetValue(Data, CfgArgs.np_tach_val)
         m_Np_100pct = GetValue(Data, CfgArgs.np_100_pct_val)
         ' One byte each for the left and right level limits, with no scaling.
         m_LVLL_lim = GetByte(Data, CfgArgs.flvl_lim_lr)
         m_LVLR_lim = GetByte(Data, CfgArgs.flvl_lim_lr + 1S)
         LCD_Cfg = GetValue(Data, CfgArgs.LCD_Cfg)
         m_FuelCalState = GetByte(Data, CfgArgs.FUEL_CAL)

         ' The options word exists only in records newer than version 107 build 832; for example
         ' build 833 gives 107833 and is read, while build 832 leaves 0.
         If (FullVersion > 107832) Then
            m_OptionsSet = GetValue(Data, CfgArgs.CfgOptions)
         Else
            m_OptionsSet = 0
         End If

         ' Same idea at build 883. Older records get -1 so that it cannot be mistaken for a real
         ' ID.
         If (FullVersion > 107883) Then
            m_TankConfigID = GetValue(Data, CfgArgs.TankCfgID)
         Else
            m_TankConfigID = -1
         End If
      End If
      ' Under Globals.AutoLoad the loaded display word is discarded, so a later ToBytes writes 0
      ' to LCD_Cfg unless flags are set again.
      If (Globals.AutoLoad) Then
         ' Need to make sure we don't mess with LCD_Cfg
         LCD_Cfg = &H0S
      End If

      Try
         If (DebugLevel And 1024) <> 0 Then
            ' show bits
            DbgOut("Config Bits:")
            DumpCfgBits("Cfg0: ", cfg0)
            DumpCfgBits("Cfg1: ", cfg1)
            DumpCfgBits("Cfg2: ", cfg2)
            DumpCfgBits("Cfg3: ", cfg3)
            DumpCfgBits("Cfg4: ", cfg4)
            DumpCfgBits("Cfg5: ", cfg5)
            DumpCfgBits("Cfg6: ", cfg6)
            DumpCfgBits("Cfg7: ", cfg7)
            DumpCfgBits("Cfg10: ", cfg10)
            DumpCfgBits("LCD_Cfg: ", LCD_Cfg)
         End If
      Catch ex As Exception
      End Try
   End Sub
   Private Sub DumpCfgBits(ByVal label As String, ByVal bits As Integer)
      Try
         ' Prints the word as four hex digits after the label; for example label "Cfg0: " and 1234
         ' give "Cfg0: 04D2".
         DbgOut(label & bits.ToString("X4"))
      Catch ex As Exception
      End Try
   End Sub
#End Region
   Private Sub LoadOfflineValue(ByRef myval As Integer, ByRef fromval As Integer)
      Try
         ' Short.MaxValue (32767) in the source marks a value to skip, so the receiver keeps its
         ' own. Any other value, including 0 and negatives, overwrites it.
         If (fromval <> Short.MaxValue) Then
            myval = fromval
         End If
      Catch ex As Exception
      End Try
   End Sub
    Private Sub LoadOfflineFuelData(ByRef myval As f_lvl_struct, ByRef fromval As f_lvl_struct)
        Try
            ' A point whose reading is 0 is skipped. Otherwise the receiver's slot is pointed at
            ' the same f_lvl_struct object as the source's, so later edits made through either
            ' CfgData show in both.
            If (fromval.rdg <> 0S) Then
                myval = fromval
            End If
        Catch ex As Exception
        End Try
    End Sub
   Private Sub LoadOfflineString(ByRef mystr As String, ByRef fromstr As String)
      Try
         ' Fills the string only when this instance has none, i.e. Nothing or empty; a non-empty
         ' value is kept even if the source differs.
         If mystr Is Nothing Then
            mystr = fromstr
         ElseIf mystr.Length = 0 Then
            mystr = fromstr
         End If
      Catch ex As Exception
         mystr = ""
      End Try
   End Sub
   ''' <summary>
   ''' Merges another instance into this one field by field through the LoadOffline helpers. The
   ''' backing fields are passed ByRef and written directly, so setter masks and range checks do not
   ''' run and no CfgChanged is raised during the merge.
   ''' </summary>
   Public Function LoadOfflineData(ByVal from As CfgData) As Boolean
      Try
         DbgOut("Loading options configuration")
         ' The option words use the same 32767 skip rule as the scalar values.
         LoadOfflineValue(cfg0, from.cfg0)
         LoadOfflineValue(cfg1, from.cfg1)
         LoadOfflineValue(cfg2, from.cfg2)
         LoadOfflineValue(cfg3, from.cfg3)
         LoadOfflineValue(cfg4, from.cfg4)
         LoadOfflineValue(cfg5, from.cfg5)
         LoadOfflineValue(cfg6, from.cfg6)
         LoadOfflineValue(cfg7, from.cfg7)

         DbgOut("Loading alarm limits data")
         LoadOfflineValue(m_amp_lim, from.m_amp_lim)
         LoadOfflineValue(m_aux_tank, from.m_aux_tank)
         LoadOfflineValue(m_bat_lo, from.m_bat_lo)
         LoadOfflineValue(m_bat_hi, from.m_bat_hi)
         LoadOfflineValue(m_carbfilt, from.m_carbfilt)
         LoadOfflineValue(m_hi_cht, from.m_hi_cht)
         LoadOfflineValue(m_hi_cld, from.m_hi_cld)
         LoadOfflineValue(m_egt_dif, from.m_egt_dif)
         LoadOfflineValue(m_eng_constant, from.m_eng_constant)
         LoadOfflineValue(m_fp_lo, from.m_fp_lo)
         LoadOfflineValue(m_fp_hi, from.m_fp_hi)
         LoadOfflineValue(m_gpscode, from.m_gpscode)
         LoadOfflineValue(m_hp_c, from.m_hp_c)

         LoadOfflineValue(m_low_end, from.m_low_end)
         LoadOfflineValue(m_low_rem, from.m_low_rem)
         LoadOfflineValue(m_main_tank, from.m_main_tank)
         LoadOfflineValue(m_map_lim, from.m_map_lim)
         ' Reads the source through its property, so a source name assigned via the setter arrives
         ' already padded.
         LoadOfflineString(m_tail_no, from.tail_no)
         LoadOfflineValue(m_oat_adj, from.m_oat_adj)
         LoadOfflineValue(m_oilt_lo, from.m_oilt_lo)
         LoadOfflineValue(m_oilt_hi, from.m_oilt_hi)
         LoadOfflineValue(m_oilp_lo, from.m_oilp_lo)
         LoadOfflineValue(m_oilp_hi, from.m_oilp_hi)

         LoadOfflineValue(m_orig_tit, from.m_orig_tit)
         LoadOfflineValue(m_pri_idx, from.m_pri_idx)
         LoadOfflineValue(m_rectime, from.m_rectime)
         LoadOfflineValue(m_rpm_hi, from.m_rpm_hi)
         LoadOfflineValue(m_rpm_hobs, from.m_rpm_hobs)
         LoadOfflineValue(m_rpm_lim, from.m_rpm_lim)
         LoadOfflineValue(m_scanrate, from.m_scanrate)
         LoadOfflineValue(m_hpwr_val, from.m_hpwr_val)
         LoadOfflineValue(m_hi_tit, from.m_hi_tit)
         LoadOfflineValue(m_fs_type, from.m_fs_type)
         LoadOfflineValue(m_fs_pts, from.m_fs_pts)
         LoadOfflineValue(m_units_idx, from.m_units_idx)
         ' kf1 and kf2 are copied only when the source holds 1 to 32766; zero or negative values
         ' leave this instance's factor in place.
         If ((from.m_kf1 > 0) And (from.m_kf1 < Short.MaxValue)) Then LoadOfflineValue(m_kf1, from.m_kf1)
         If ((from.m_kf2 > 0) And (from.m_kf2 < Short.MaxValue)) Then LoadOfflineValue(m_kf2, from.m_kf2)

         ' The aircraft type follows the same fill-if-empty rule as tail_no.
         LoadOfflineString(m_AC_TYPE, from.AC_Type)
         LoadOfflineValue(m_fuel_cfg_bits, from.m_fuel_cfg_bits)
         LoadOfflineValue(m_fuel_bal_lim, from.m_fuel_bal_lim)
         LoadOfflineValue(m_ff_lo, from.m_ff_lo)
         LoadOfflineValue(m_ff_hi, from.m_ff_hi)
         LoadOfflineValue(m_amps_shunt, from.m_amps_shunt)
         LoadOfflineValue(m_trq_lim, from.m_trq_lim)
         LoadOfflineValue(m_Ng_constant, from.m_Ng_constant)
         LoadOfflineValue(m_Ng_hi_lim, from.m_Ng_hi_lim)
         LoadOfflineValue(m_n2_lim, from.m_n2_lim)
         LoadOfflineValue(m_map_val, from.m_map_val)
         LoadOfflineValue(m_cdt_lim, from.m_cdt_lim)
         LoadOfflineValue(m_map_low_lim, from.m_map_low_lim)
         LoadOfflineValue(m_Ng_lo_lim, from.m_Ng_lo_lim)
         LoadOfflineValue(m_Np_tachval, from.m_Np_tachval)
         LoadOfflineValue(m_Np_100pct, from.m_Np_100pct)
         LoadOfflineValue(m_LVLL_lim, from.m_LVLL_lim)
         LoadOfflineValue(m_LVLR_lim, from.m_LVLR_lim)
         LoadOfflineValue(LCD_Cfg, from.LCD_Cfg)
         LoadOfflineValue(CByte(m_FuelCalState), CByte(m_FuelCalState))

         DbgOut("Loading fuel system data")
         Dim f As Integer
         ' Each slot copy has its own Try, so a failure on one table or slot does not stop the
         ' remaining copies.
         For f = 0 To 4
            Try
               LoadOfflineFuelData(lvl_lft(f), from.lvl_lft(f))
            Catch ex As Exception
            End Try
            Try
               LoadOfflineFuelData(lvl_rht(f), from.lvl_rht(f))
            Catch ex As Exception
            End Try
            Try
               LoadOfflineFuelData(lvl_lft_aux(f), from.lvl_lft_aux(f))
            Catch ex As Exception
            End Try
            Try
               LoadOfflineFuelData(lvl_rht_aux(f), from.lvl_rht_aux(f))
            Catch ex As Exception
            End Try
         Next
      Catch ex As Exception
         DbgOut(ex.ToString)
      End Try
   End Function
#Region " ToString "
   ''' <summary>
   ''' Encodes this configuration into the caller's array in the layout given by data.Length, at the
   ''' offsets the constructor read. Scaled properties are divided back, and bytes wrap at 8 bits.
   ''' Writes outside the array are dropped by the accessors.
   ''' </summary>
   Public Function ToBytes(ByVal data() As Byte) As Byte()
      ' Same rule as on load: units index 0 multiplies the table values by 10 again.
      Dim fuel_factor As Integer = IIf(units_idx = 0S, 10, 1)
      Try
         ' Forces the J-probe bit in cfg2 off before cfg2 is written, so the saved word never
         ' carries it. The in-memory bit also stays cleared, and SetBitVal raises CfgChanged if it
         ' had been set.
         CHT_Type_J_Probe = False
         ' The first four bit words are written for every layout; cfg4 to cfg7 and cfg10 follow
         ' only in the longer-layout block below.
         PutValue(cfg0, data, CfgArgs.cfg0)
         PutValue(cfg1, data, CfgArgs.cfg1)
         PutValue(cfg2, data, CfgArgs.cfg2)
         PutValue(cfg3, data, CfgArgs.cfg3)

         ' Integer / 5 gives a Double that becomes an Integer for PutValue, rounding to nearest
         ' with halves to even; for example amp_lim 102 is written as 20.
         PutValue(amp_lim / 5, data, CfgArgs.amp_lim)
         PutValue(aux_tank, data, CfgArgs.aux_tank)

         ' The battery bytes are divided by 5 and then masked to 8 bits by PutByte.
         PutByte(bat_lo / 5, data, CfgArgs.bat_lo_n_hi)
         PutByte(bat_hi / 5, data, CfgArgs.bat_lo_n_hi + 1S)
         PutValue(carbfilt, data, CfgArgs.carbfilt)

         PutByte(hi_cht / 5, data, CfgArgs.cht_n_dif)
         ' egt_dif is divided by 10; for example 105 becomes 10.5 and is written as 10.
         PutByte(egt_dif / 10, data, CfgArgs.cht_n_dif + 1S)

            ' Put selected transducer pressure data
         If (FPTransducer > 2) Then
            ' Other pressure sensing
            If (FullVersion < 107828 And (cfg2 And Cfg2Bits.Turbine_EDM) = 0) Then
               ' Mirror of the loading rule. Transducers above 2 on older piston records are
               ' divided by 10, and the others are written raw, so the same cfg words and
               ' FullVersion reproduce the loaded bytes for values that sit on the step.
               PutByte(fp_lo / 10, data, CfgArgs.fp_lo_n_hi)
               PutByte(fp_hi / 10, data, CfgArgs.fp_lo_n_hi + 1S)
            Else
               PutByte(fp_lo, data, CfgArgs.fp_lo_n_hi)
               PutByte(fp_hi, data, CfgArgs.fp_lo_n_hi + 1S)
            End If
         Else
            ' Fuel pressure in 5 pound increments
            PutByte(fp_lo / 5, data, CfgArgs.fp_lo_n_hi)
            PutByte(fp_hi / 5, data, CfgArgs.fp_lo_n_hi + 1S)
         End If

         PutValue(fuelp_rdg, data, CfgArgs.fuelp_rdg)
         PutValue(gpscode, data, CfgArgs.gpscode)
         PutValue(hp_c, data, CfgArgs.hp_c)
         PutValue(kf1, data, CfgArgs.kf1)
         PutValue(amps1_rdg, data, CfgArgs.amps1_rdg)
         PutValue(low_end, data, CfgArgs.low_end)
         ' low_rem is divided by 10 before writing.
         PutValue(low_rem / 10, data, CfgArgs.low_rem)

         Dim f As Integer
         For f = 0 To 4
            ' Each point writes its scaled value and reading back to the slot it was read from.
            ' The aux slots lie beyond the shorter arrays, where PutValue silently drops the
            ' writes.
            lvl_lft(f).UpdateValue(data, CfgArgs.lvl_lft + (f * 4S), fuel_factor)
            lvl_rht(f).UpdateValue(data, CfgArgs.lvl_rht + (f * 4S), fuel_factor)
            lvl_lft_aux(f).UpdateValue(data, CfgArgs.lvl_lft_aux + (f * 4S), fuel_factor)
            lvl_rht_aux(f).UpdateValue(data, CfgArgs.lvl_rht_aux + (f * 4S), fuel_factor)
         Next

         PutValue(main_tank, data, CfgArgs.main_tank)
         PutValue(map_lim / 5, data, CfgArgs.map_lim)
         PutValue(map_rdg, data, CfgArgs.map_rdg)
         PutValue(map_val, data, CfgArgs.map_val)
         ' Writes 8 characters of the padded tail number; longer text is cut.
         PutString(tail_no, data, CfgArgs.tail_no, 8)

         PutValue(oat_adj, data, CfgArgs.oat_adj)

         PutByte(oilt_lo / 5, data, CfgArgs.oil_lo_n_hi)
         PutByte(oilt_hi / 5, data, CfgArgs.oil_lo_n_hi + 1S)
         PutByte(oilp_lo, data, CfgArgs.oilp_lo_n_hi)
         PutByte(oilp_hi, data, CfgArgs.oilp_lo_n_hi + 1S)

         PutValue(oilp_rdg, data, CfgArgs.oilp_rdg)
         PutValue(amps2_rdg, data, CfgArgs.amps2_rdg)

         PutValue(orig_tit, data, CfgArgs.orig_tit)
         PutValue(p5v_rdg, data, CfgArgs.p5v_rdg)
         PutValue(eng_constant, data, CfgArgs.eng_constant)
         ' rectime / 2S follows the same rounding: 5 is written as 2 and 7 as 4.
         PutValue(rectime / 2S, data, CfgArgs.rectime)
         PutValue(rpm_hi / 10, data, CfgArgs.rpm_hi)

         PutValue(rpm_hobs / 10, data, CfgArgs.rpm_hobs)
         PutValue(rpm_lim / 10, data, CfgArgs.rpm_lim)
         PutValue(scanrate, data, CfgArgs.scanrate)
         PutValue(hpwr_val, data, CfgArgs.hpwr_val)
         ' hi_tit is divided by 10 and hi_cld by 5; results above 255 wrap, e.g. 3000 is stored as
         ' 44.
         PutByte(hi_tit / 10, data, CfgArgs.tit_n_cld)
         PutByte(hi_cld / 5, data, CfgArgs.tit_n_cld + 1S)
         ' The fuel sensor type goes out as its one-byte code.
         PutByte(CByte(fuel_sensor_type), data, CfgArgs.typ_n_pts)
         PutByte(fuel_sensor_pts, data, CfgArgs.typ_n_pts + 1S)

         ' We save these after the original data
         PutValue(units_idx, data, CfgArgs.units_idx)
         ' kf2 is written for every layout, as is units_idx just above it.
         PutValue(kf2, data, CfgArgs.kf2)

         ' Tue Jun 17, 2008 : Added config options
         PutValue(PartNumber, data, CfgArgs.CfgOptions)
         ' TankCfgID is written only for FullVersion above 107883, matching the load. The options
         ' word just above is written whatever the version, taking PartNumber, which is 0 when it
         ' was not loaded.
         If (FullVersion > 107883) Then PutValue(m_TankConfigID, data, CfgArgs.TankCfgID)

         ' The same "> 180" test as the constructor, so the 180-byte layout receives none of these
         ' fields.
         If (data.Length > 180) Then
            PutValue(cfg4, data, CfgArgs.cfg4)
            PutValue(cfg5, data, CfgArgs.cfg5)
            PutValue(cfg6, data, CfgArgs.cfg6)
            PutValue(cfg7, data, CfgArgs.cfg7)
            PutValue(cfg10, data, CfgArgs.cfg10)
            ' &H14S is 20, the same width GetString reads for the aircraft type.
            PutString(m_AC_TYPE, data, CfgArgs.aircraft_type, &H14S)
            PutByte(m_fuel_cfg_bits, data, CfgArgs.fuel_cfg_n_bal)
            PutByte(m_fuel_bal_lim, data, CfgArgs.fuel_cfg_n_bal + 1S)
            PutByte(m_ff_lo, data, CfgArgs.ff_lo_n_hi)
            PutByte(m_ff_hi, data, CfgArgs.ff_lo_n_hi + 1S)
            PutValue(m_amps_shunt, data, CfgArgs.amps_shunt)
            PutValue(m_trq_lim, data, CfgArgs.trq_lim)
            PutValue(m_Ng_constant, data, CfgArgs.Ng_constant)
            PutValue(m_Ng_hi_lim, data, CfgArgs.Ng_lim)
            PutValue(m_n2_lim, data, CfgArgs.n2_lim)
            PutValue(m_itt_lim, data, CfgArgs.itt_lim_data)

            ' Both of these are divided by 5, mirroring the multiply-by-5 on load.
            PutValue(m_cdt_lim / 5, data, CfgArgs.cdt_lim)
            PutValue(m_map_low_lim / 5, data, CfgArgs.map_low_lim)
            PutValue(m_Ng_lo_lim, data, CfgArgs.Ng_low_lim)
            PutValue(m_Np_tachval, data, CfgArgs.np_tach_val)
            PutValue(m_Np_100pct, data, CfgArgs.np_100_pct_val)
            PutByte(m_LVLL_lim, data, CfgArgs.flvl_lim_lr)
            PutByte(m_LVLR_lim, data, CfgArgs.flvl_lim_lr + 1S)
            PutValue(LCD_Cfg, data, CfgArgs.LCD_Cfg)
            ' CByte of the enum writes the state as its one-byte code at FUEL_CAL.
            PutByte(CByte(m_FuelCalState), data, CfgArgs.FUEL_CAL)

         End If
         If (DebugLevel And 1024) <> 0 Then
            ' show bits
            DbgOut("Saving cfg bits")
            DumpCfgBits("Cfg0: ", cfg0)
            DumpCfgBits("Cfg1: ", cfg1)
            DumpCfgBits("Cfg2: ", cfg2)
            DumpCfgBits("Cfg3: ", cfg3)
            DumpCfgBits("Cfg4: ", cfg4)
            DumpCfgBits("Cfg5: ", cfg5)
            DumpCfgBits("Cfg6: ", cfg6)
            DumpCfgBits("Cfg7: ", cfg7)
            DumpCfgBits("Cfg10: ", cfg10)
            DumpCfgBits("LCD_Cfg: ", LCD_Cfg)
         End If
      Catch ex As Exception
         ' PutValue, PutByte and PutString swallow their own index errors, so an exception caught
         ' here comes from other steps. The bytes written before it remain in data.
         MsgBox("Error saving data: " & ex.ToString)
      End Try
      ' data is the caller's array, changed in place; it is returned for convenience and is not a
      ' copy.
      Return data
   End Function
   ''' <summary>
   ''' Builds a multi-line text dump: each raw word in hex followed by its decoded flags, then the
   ''' scalar settings and calibration tables. Lines are separated by vbCr alone.
   ''' </summary>
   Public Overrides Function ToString() As String
      Dim f As Integer
      Dim s As String = ""
      'Cfg0
      s = s & "Cfg0: " & cfg0.ToString("X4") & vbCr
      ' Flags are listed in mask order, highest bit first, under the word that holds them. This is
      ' why CHT6 to CHT9 appear under Cfg1.
      s = s & vbTab & "CHT5_Enable = " & CHT_Enabled(5) & vbCr
      s = s & vbTab & "CHT4_Enable = " & CHT_Enabled(4) & vbCr
      s = s & vbTab & "CHT3_Enable = " & CHT_Enabled(3) & vbCr
      s = s & vbTab & "CHT2_Enable = " & CHT_Enabled(2) & vbCr
      s = s & vbTab & "CHT1_Enable = " & CHT_Enabled(1) & vbCr
      s = s & vbTab & "EGT9_Enable = " & EGT_Enabled(9) & vbCr
      s = s & vbTab & "EGT8_Enable = " & EGT_Enabled(8) & vbCr
      s = s & vbTab & "EGT7_Enable = " & EGT_Enabled(7) & vbCr
      s = s & vbTab & "EGT6_Enable = " & EGT_Enabled(6) & vbCr
      s = s & vbTab & "EGT5_Enable = " & EGT_Enabled(5) & vbCr
      s = s & vbTab & "EGT4_Enable = " & EGT_Enabled(4) & vbCr
      s = s & vbTab & "EGT3_Enable = " & EGT_Enabled(3) & vbCr
      s = s & vbTab & "EGT2_Enable = " & EGT_Enabled(2) & vbCr
      s = s & vbTab & "EGT1_Enable = " & EGT_Enabled(1) & vbCr
      s = s & vbTab & "AMP1_Enable = " & Amp1_Enable & vbCr
      s = s & vbTab & "Bat1_Enable = " & Bat1_Enable & vbCr
      'Cfg1
      s = s & "Cfg1: " & cfg1.ToString("X4") & vbCr
      s = s & vbTab & "FuelP_Enable = " & FuelP_Enable & vbCr
      s = s & vbTab & "MAP_Enable = " & MAP_Enable & vbCr
      s = s & vbTab & "OilP_Enable = " & OilP_Enable & vbCr
      s = s & vbTab & "EGT_Is_F = " & EGT_Is_F & vbCr
      s = s & vbTab & "FuelF_Enable = " & FuelF_Enable & vbCr
      s = s & vbTab & "RPM_Enable = " & RPM_Enable & vbCr
      s = s & vbTab & "OAT_Enable = " & OAT_Enable & vbCr
      s = s & vbTab & "IAT_Enable = " & IAT_Enable & vbCr
      s = s & vbTab & "CDT_Enable = " & CDT_Enable & vbCr
      s = s & vbTab & "TIT2_Enable = " & TIT2_Enable & vbCr
      s = s & vbTab & "TIT1_Enable = " & TIT1_Enable & vbCr
      s = s & vbTab & "OilT_Enable = " & OilT_Enable & vbCr
      s = s & vbTab & "CHT9_Enable = " & CHT_Enabled(9) & vbCr
      s = s & vbTab & "CHT8_Enable = " & CHT_Enabled(8) & vbCr
      s = s & vbTab & "CHT7_Enable = " & CHT_Enabled(7) & vbCr
      s = s & vbTab & "CHT6_Enable = " & CHT_Enabled(6) & vbCr
      'Cfg2
      s = s & "Cfg2: " & cfg2.ToString("X4") & vbCr
      s = s & vbTab & "Cyls_For_RPM = " & Cylinders_For_RPM & vbCr
      s = s & vbTab & "CHT_Type_J_Probe = " & CHT_Type_J_Probe & vbCr
      s = s & vbTab & "Bat2_Enable = " & Bat2_Enable & vbCr
      s = s & vbTab & "Amp2_Enable = " & Amp2_Enable & vbCr
      s = s & vbTab & "LVLL_Enable = " & LVLL_Enable & vbCr
      s = s & vbTab & "LVLR_Enable = " & LVLR_Enable & vbCr

      s = s & vbTab & "Turbine_EDM = " & Turbine_EDM & vbCr
      s = s & vbTab & "Ng_Enable = " & Ng_Enable & vbCr
      s = s & vbTab & "Np_Enable = " & Np_Enable & vbCr
      'Cfg3
      s = s & "Cfg3: " & cfg3.ToString("X4") & vbCr
      s = s & vbTab & "EGT_In_Ones = " & EGT_In_Ones & vbCr
      s = s & vbTab & "OAT_Is_F = " & OAT_Is_F & vbCr
      s = s & vbTab & "ITT_Enable = " & ITT_Enable & vbCr
      s = s & vbTab & "Trip_Mode = " & Trip_Fuel_Mode & vbCr
      s = s & vbTab & "Carbureted = " & Carbureted & vbCr
      s = s & vbTab & "Amp2_Charge_Mode = " & Amp2_Charge_Mode & vbCr
      s = s & vbTab & "Torque_Enable = " & Torque_Enable & vbCr

      s = s & vbTab & "LCD_enable = " & LCD_enable & vbCr
      s = s & vbTab & "TELVERIA_Data_Enable = " & TELVERIA_Datastream_Enable & vbCr
      s = s & vbTab & "Differential_Fuel_Flow = " & Differential_Fuel_Enable & vbCr
      s = s & vbTab & "Diesel_Enable = " & Diesel_Enable & vbCr
      s = s & vbTab & "Original_TIT = " & Original_TIT & vbCr

      s = s & vbTab & "FP_SEL1 = " & FP_SEL1 & vbCr
      s = s & vbTab & "Amp1_Charge_Mode = " & Amp1_Charge_Mode & vbCr
      s = s & vbTab & "FP_SEL0 = " & FP_SEL0 & vbCr
      'Cfg4
      s = s & "Cfg4: " & cfg4.ToString("X4") & vbCr
      ' The *_Primary getters return False on a non-primary instrument, so all these lines read
      ' False there even when the stored bits are set.
      s = s & vbTab & "AMP1_Primary = " & AMP1_Primary & vbCr
      s = s & vbTab & "AMP2_Primary = " & AMP2_Primary & vbCr
      s = s & vbTab & "BUS1_Hi_Primary = " & BUS1_Hi_Primary & vbCr
      s = s & vbTab & "BUS1_Lo_Primary = " & BUS1_Lo_Primary & vbCr
      s = s & vbTab & "BUS2_Hi_Primary = " & BUS2_Hi_Primary & vbCr
      s = s & vbTab & "BUS2_Lo_Primary = " & BUS2_Lo_Primary & vbCr

      s = s & vbTab & "CDT_Primary = " & CDT_Primary & vbCr
      s = s & vbTab & "CHT_Primary = " & CHT_Primary & vbCr
      s = s & vbTab & "CLD_Primary = " & CLD_Primary & vbCr
      s = s & vbTab & "DIF_Primary = " & DIF_Primary & vbCr
      s = s & vbTab & "EGT_Primary = " & EGT_Primary & vbCr
      s = s & vbTab & "FF_Primary = " & FFLW_Primary & vbCr
      s = s & vbTab & "FP_HI_Primary = " & FP_HI_Primary & vbCr
      s = s & vbTab & "FP_LO_Primary = " & FP_LO_Primary & vbCr
      s = s & vbTab & "IAT_Primary = " & IAT_Primary & vbCr
      'Cfg5
      s = s & "Cfg5: " & cfg5.ToString("X4") & vbCr
      s = s & vbTab & "ITT_Primary = " & ITT_Primary & vbCr
      s = s & vbTab & "LVLL_Primary = " & LVLL_Primary & vbCr
      s = s & vbTab & "LVLR_Primary = " & LVLR_Primary & vbCr
      s = s & vbTab & "MAP_Primary = " & MAP_Primary & vbCr
      s = s & vbTab & "MIN_Primary = " & MIN_Primary & vbCr
      s = s & vbTab & "Ng_Primary = " & Ng_Primary & vbCr
      s = s & vbTab & "Np_Primary = " & Np_Primary & vbCr
      s = s & vbTab & "OAT_Primary = " & OAT_Primary & vbCr
      s = s & vbTab & "OILT_Hi_Primary = " & OILT_Hi_Primary & vbCr
      s = s & vbTab & "OILT_Lo_Primary = " & OILT_Lo_Primary & vbCr
      s = s & vbTab & "OILP_Hi_Primary = " & OILP_Hi_Primary & vbCr
      s = s & vbTab & "OILP_Lo_Primary = " & OILP_Lo_Primary & vbCr

      s = s & vbTab & "REM_Primary = " & REM_Primary & vbCr
      s = s & vbTab & "REQ_Primary = " & REQ_Primary & vbCr
      'Cfg6
      s = s & "Cfg6: " & cfg6.ToString("X4") & vbCr
      s = s & vbTab & "RES_Primary = " & RES_Primary & vbCr
      s = s & vbTab & "RPM_Primary = " & RPM_Primary & vbCr
      s = s & vbTab & "TIT1_Primary = " & TIT1_Primary & vbCr
      s = s & vbTab & "TIT2_Primary = " & TIT2_Primary & vbCr
      s = s & vbTab & "TORQ_Primary = " & TORQ_Primary & vbCr
      s = s & vbTab & "USD_Primary = " & USD_Primary & vbCr
      'Cfg7
      s = s & "Cfg7: " & cfg7.ToString("X4") & vbCr
      s = s & vbTab & "BLIND_ENABLE = " & Blind_EDM_enable & vbCr
      s = s & vbTab & "TORQUE_IN_PSI = " & TorqueInPSI & vbCr
      s = s & vbTab & "PRIMARY_INSTRUMENT = " & IsPrimary & vbCr
      s = s & vbTab & "CRB_ENABLE = " & CRB_Enable & vbCr
      s = s & vbTab & "TWIN LEFT = " & TwinLeft & vbCr
      s = s & vbTab & "TWIN RIGHT = " & TwinRight & vbCr
      'Cfg 10 
      s = s & "Cfg10: " & cfg10.ToString("X4") & vbCr
      s = s & vbTab & "LEFT AUX ENABLE = " & LVLL_Aux_Enable & vbCr
      s = s & vbTab & "RIGHT AUX ENABLE= " & LVLR_Aux_Enable & vbCr

      'Data
      s = s & "amp_lim =  " & amp_lim & vbCr
      s = s & "aux_tank =  " & aux_tank & vbCr

      s = s & "bat_lo =  " & bat_lo & vbCr
      s = s & "bat_hi =  " & bat_hi & vbCr
      s = s & "carbfilt =  " & carbfilt & vbCr
      s = s & "hi_cht =  " & hi_cht & vbCr
      s = s & "egt_dif =  " & egt_dif & vbCr


      s = s & "fp_lo =  " & fp_lo & vbCr
      s = s & "fp_hi =  " & fp_hi & vbCr
      s = s & "fuelp_rdg =  " & fuelp_rdg & vbCr
      s = s & "gpscode =  " & gpscode & vbCr
      s = s & "hp_c =  " & hp_c & vbCr
      s = s & "kf1 =  " & kf1 & vbCr
      s = s & "amps1_rdg =  " & amps1_rdg & vbCr
      s = s & "low_end =  " & low_end & vbCr
      s = s & "low_rem =  " & low_rem & vbCr
      For f = 0 To 4
         ' Calls the parameterless f_lvl_struct.ToString, which shows the raw reading and the
         ' scaled value.
         s &= "lvl_lft(" & f & "): " & lvl_lft(f).ToString & vbCr
      Next
      For f = 0 To 4
         s &= "lvl_rht(" & f & "): " & lvl_rht(f).ToString & vbCr
      Next
      s = s & "main_tank =  " & main_tank & vbCr
      s = s & "map_lim =  " & map_lim & vbCr
      s = s & "map_rdg =  " & map_rdg & vbCr
      s = s & "map_val =  " & map_val & vbCr
      s = s & "oat_adj =  " & oat_adj & vbCr
      s = s & "oilt_lo =  " & oilt_lo & vbCr
      s = s & "oilt_hi =  " & oilt_hi & vbCr
      s = s & "oilp_lo =  " & oilp_lo & vbCr
      s = s & "oilp_hi =  " & oilp_hi & vbCr
      s = s & "oilp_rdg =  " & oilp_rdg & vbCr
      s = s & "orig_tit =  " & orig_tit & vbCr
      s = s & "p5v_rdg =  " & p5v_rdg & vbCr
      s = s & "eng_constant =  " & eng_constant & vbCr
      s = s & "rectime =  " & rectime & vbCr
      s = s & "rpm_hi =  " & rpm_hi & vbCr
      s = s & "rpm_hobs =  " & rpm_hobs & vbCr
      s = s & "rpm_lim =  " & rpm_lim & vbCr
      s = s & "scanrate =  " & scanrate & vbCr
      s = s & "hpwr_val =  " & hpwr_val & vbCr
      s = s & "hi_tit =  " & hi_tit & vbCr
      s = s & "hi_cld =  " & hi_cld & vbCr

      s = s & "fuel_sensor_type =  " & fuel_sensor_type.ToString & vbCr
      s = s & "fuel_sensor_pts =  " & fuel_sensor_pts & vbCr
      s = s & "units_idx =  " & units_idx & vbCr
      s = s & "kf2 =  " & kf2 & vbCr
      ' Extended fields are printed only when EDM_Version is above 105, i.e. for the 210-, 268-
      ' and 468-byte layouts; parameterless instances leave EDM_Version at 0 and skip them.
      If (EDM_Version > 105) Then
         s &= "Cfg4: " & cfg4.ToString("X4") & vbCr
         s &= "Cfg5: " & cfg5.ToString("X4") & vbCr
         s &= "Cfg6: " & cfg6.ToString("X4") & vbCr
         s &= "Cfg7: " & cfg7.ToString("X4") & vbCr
         s &= "A/C Type = " & AC_Type & vbCr
         s &= "fuel_cfg_bits = " & m_fuel_cfg_bits & vbCr
         s &= "fuel_bal_lim = " & m_fuel_bal_lim & vbCr
         s &= "ff_lo = " & m_ff_lo & vbCr
         s &= "ff_hi = " & m_ff_hi & vbCr
         s &= "amps_shunt = " & m_amps_shunt & vbCr
         s &= "trq_lim = " & m_trq_lim & vbCr
         s &= "Ng_constant = " & m_Ng_constant & vbCr
         s &= "n1_hi_lim = " & m_Ng_hi_lim & vbCr
         s &= "n2_lim = " & m_n2_lim & vbCr
         s &= "itt_lim = " & m_itt_lim & vbCr

         s = s & "cdt_lim = " & m_cdt_lim & vbCr
         s = s & "map_low_lim = " & m_map_low_lim & vbCr
         s = s & "n1_lo_lim = " & m_Ng_lo_lim & vbCr
         s = s & "Ng_lo_lim = " & m_Ng_lo_lim & vbCr
         s = s & "Np_tachval = " & m_Np_tachval & vbCr
         s = s & "Np_100pct = " & m_Np_100pct & vbCr
         s = s & "LVLL_lim = " & m_LVLL_lim & vbCr
         s = s & "LVLR_lim = " & m_LVLR_lim & vbCr
         s = s & "LCD_Cfg = " & LCD_Cfg.ToString("X4") & vbCr
         s = s & "FuelCalState = " & m_FuelCalState.ToString & vbCr

      End If
      ' The aux tables are printed from FullVersion 107880 up, whatever the array length was. On
      ' shorter layouts they show the zero points produced by GetValue's fallback.
      If (FullVersion >= 107880) Then
         Try
            For f = 0 To 4
                s &= "lvl_lft_aux(" & f & "): " & lvl_lft_aux(f).ToString & vbCr
            Next
            For f = 0 To 4
                s &= "lvl_rht_aux(" & f & "): " & lvl_rht_aux(f).ToString & vbCr
            Next
        Catch ex As Exception
            ex.ToString()
        End Try
      End If
      Return s
   End Function
#End Region
#Region " Enumerations "
   ''' <summary>
   ''' Masks for cfg0, highest bit first. Five CHT and nine EGT enables fill the top fourteen bits,
   ''' and the amp and battery enables take bits 1 and 0.
   ''' </summary>
   Public Enum Cfg0Bits As Integer
      CHT5_Enable = &H8000
      CHT4_Enable = &H4000
      CHT3_Enable = &H2000
      CHT2_Enable = &H1000
      CHT1_Enable = &H800
      EGT9_Enable = &H400
      EGT8_Enable = &H200
      EGT7_Enable = &H100
      EGT6_Enable = &H80
      EGT5_Enable = &H40
      EGT4_Enable = &H20
      EGT3_Enable = &H10
      EGT2_Enable = &H8
      EGT1_Enable = &H4
      AMP1_Enable = &H2
      BAT1_Enable = &H1
      ''' <summary>
      ''' &amp;HF800 is CHT1 to CHT5 ORed together, and &amp;H7FC is EGT1 to EGT9 ORed together;
      ''' CHT_Enabled(0) and EGT_Enabled(0) test these unions.
      ''' </summary>
      CHT_Any_Enabled = &HF800
      EGT_Any_Enabled = &H7FC
   End Enum
   ''' <summary>
   ''' Only the two low bits of cfg10 are defined, one per aux tank.
   ''' </summary>
   Public Enum Cfg10Bits As Integer
      LVLR_Aux_Enable = &H2
      LVLL_Aux_Enable = &H1
   End Enum
   ''' <summary>
   ''' CHT6 to CHT9 occupy the low nibble, so CHT_Any_Enabled here is &amp;HF, and CHT_Enabled(0)
   ''' ORs it with the cfg0 union.
   ''' </summary>
   Public Enum Cfg1Bits As Integer
      FUELP_Enable = &H8000
      MAP_Enable = &H4000
      OILP_Enable = &H2000
      EGT_Is_F = &H1000
      FUELF_Enable = &H800
      RPM_Enable = &H400
      OAT_Enable = &H200
      IAT_Enable = &H100
      CDT_Enable = &H80
      TIT2_Enable = &H40
      TIT1_Enable = &H20
      OILT_Enable = &H10
      CHT9_Enable = &H8
      CHT8_Enable = &H4
      CHT7_Enable = &H2
      CHT6_Enable = &H1
      CHT_Any_Enabled = &HF
   End Enum
   Public Enum Cfg2Bits As Integer
      ''' <summary>
      ''' Covers the whole upper byte, a cylinder count rather than a flag; Cylinders_For_RPM shifts
      ''' it by 8.
      ''' </summary>
      Cyls_For_RPM = &HFF00
      CHT_Type_J_Probe = &H80
      BAT2_Enable = &H40
      Amp2_Enable = &H20
      LVLL_Enable = &H10
      LVLR_Enable = &H8
      Turbine_EDM = &H4
      Ng_Enable = &H2
      Np_Enable = &H1
   End Enum
   Public Enum Cfg3Bits As Integer
      ''' <summary>
      ''' The three fuel-pressure selector bits are spread out (FP_SEL2 &amp;H8000, FP_SEL1 &amp;H4,
      ''' FP_SEL0 &amp;H1), and FPTransducer assembles them into one 3-bit number.
      ''' </summary>
      FP_SEL2 = &H8000
      EGT_In_Ones = &H4000
      OAT_Is_F = &H2000
      ITT_Enable = &H1000
      Trip_Mode = &H800
      Carbureted = &H400
      Amp2_Charge_Mode = &H200
      Torque_Enable = &H100
      LCD_Enable = &H80
      TELVERIA_Data_Enable = &H40
      Differential_Fuel_Flow = &H20
      Diesel_Enable = &H10
      Original_TIT = &H8
      FP_SEL1 = &H4
      AMP1_Charge_Mode = &H2
      FP_SEL0 = &H1
   End Enum
   ''' <summary>
   ''' Primary-display flags, read through getters that require cfg7's primary bit.
   ''' </summary>
   Public Enum Cfg4Bits As Integer
      SPARE1 = &H8000
      IAT_Primary = &H4000
      FP_Lo_Primary = &H2000
      FP_Hi_Primary = &H1000
      FF_Primary = &H800
      EGT_Primary = &H400
      DIF_Primary = &H200
      CLD_Primary = &H100
      CHT_Primary = &H80
      CDT_Primary = &H40
      BUS2_Lo_Primary = &H20
      BUS2_Hi_Primary = &H10
      BUS1_Lo_Primary = &H8
      BUS1_Hi_Primary = &H4
      AMP2_Primary = &H2
      AMP1_Primary = &H1
   End Enum
   ''' <summary>
   ''' More primary-display flags; they go through the same IsPrimary gate as the cfg4 ones.
   ''' </summary>
   Public Enum Cfg5Bits As Integer
      LVLRA_PRIMARY = &H8000
      REQ_Primary = &H4000
      REM_Primary = &H2000
      OILP_Lo_Primary = &H1000
      OILP_Hi_Primary = &H800
      OILT_Lo_Primary = &H400
      OILT_Hi_Primary = &H200
      OAT_Primary = &H100
      Np_Primary = &H80
      Ng_Primary = &H40
      MIN_Primary = &H20
      MAP_Primary = &H10
      LVLR_Primary = &H8
      LVLL_Primary = &H4
      LVLLA_Primary = &H2
      ITT_Primary = &H1
   End Enum
   ''' <summary>
   ''' Only the low byte of cfg6 is defined.
   ''' </summary>
   Public Enum Cfg6Bits As Integer
      FF_HI_Primary = &H80
      FBAL_Primary = &H40
      USD_Primary = &H20
      TORQ_Primary = &H10
      TIT2_Primary = &H8
      TIT1_Primary = &H4
      RPM_Primary = &H2
      RES_Primary = &H1
   End Enum
   Public Enum Cfg7Bits As Integer
      ''' <summary>
      ''' Top bit of cfg7, read by IsPrimary and gating every *_Primary getter.
      ''' </summary>
      PRIMARY_INSTRUMENT = &H8000
      TORQUE_IN_PSI = &H4000
      BLIND_ENABLE = &H2000
      CRB_ENABLE = &H400
      ''' <summary>
      ''' The constructor clears both twin bits when a record has both set.
      ''' </summary>
      TWIN_RIGHT = &H2
      TWIN_LEFT = &H1
   End Enum
   '=========================================================================================================================
   '   Offsets of the values in the config data (added to CFG_DATA_OFFSET)
   '=========================================================================================================================
   Public Enum CfgArgs As Integer
      ''' <summary>
      ''' Byte offsets relative to the header that CFG_DATA_OFFSET adds. Each word takes two
      ''' positions, and each name with "_n_" is a word split into two single bytes, read with
      ''' GetByte at +0 and +1.
      ''' </summary>
      cfg0 = 0
      cfg1 = 2
      cfg2 = 4
      cfg3 = 6
      amp_lim = 8
      aux_tank = 10
      bat_lo_n_hi = 12
      carbfilt = 14
      cht_n_dif = 16
      fp_lo_n_hi = 18
      fuelp_rdg = 20
      gpscode = 22
      hp_c = 24
      kf1 = 26
      amps1_rdg = 28
      low_end = 30
      low_rem = 32
      ''' <summary>
      ''' Twenty bytes, five 4-byte points, so lvl_rht starts at 54 and main_tank at 74.
      ''' </summary>
      lvl_lft = 34
      lvl_rht = 54
      main_tank = 74
      map_lim = 76
      map_rdg = 78
      map_val = 80
      ''' <summary>
      ''' Eight bytes of text, so oat_adj follows at 90.
      ''' </summary>
      tail_no = 82
      oat_adj = 90
      oil_lo_n_hi = 92
      oilp_lo_n_hi = 94
      oilp_rdg = 96
      amps2_rdg = 98
      orig_tit = 100
      p5v_rdg = 102
      eng_constant = 104
      rectime = 106
      rpm_hi = 108
      rpm_hobs = 110
      rpm_lim = 112
      scanrate = 114
      hpwr_val = 116
      tit_n_cld = 118
      typ_n_pts = 120
      units_idx = 122
      kf2 = 124
      ''' <summary>
      ''' Written for every layout, but read only for records newer than version 107 build 832.
      ''' </summary>
      CfgOptions = 130
      TankCfgID = 132
      ''' <summary>
      ''' Lies inside every accepted payload, yet the constructor and ToBytes touch it only for
      ''' arrays longer than 180 bytes.
      ''' </summary>
      cfg10 = 138
      cfg4 = 146
      cfg5 = 148
      cfg6 = 150
      cfg7 = 152
      ''' <summary>
      ''' Twenty bytes of text ending before fuel_cfg_n_bal at 174.
      ''' </summary>
      aircraft_type = 154
      fuel_cfg_n_bal = 174
      ff_lo_n_hi = 176
      amps_shunt = 178
      trq_lim = 180
      Ng_constant = 182
      Ng_lim = 184
      n2_lim = 186
      itt_lim_data = 188
      cdt_lim = 208
      map_low_lim = 210
      Ng_low_lim = 212
      np_tach_val = 214
      np_100_pct_val = 216
      flvl_lim_lr = 218
      LCD_Cfg = 220
      ''' <summary>
      ''' A single byte at an odd offset, read and written with the byte accessors.
      ''' </summary>
      FUEL_CAL = 223
      ''' <summary>
      ''' Equal to the V107 payload size; the aux tables start here, so they fit only the 428-byte
      ''' payload.
      ''' </summary>
      END_V107 = 228
      lvl_lft_aux = 228
      lvl_rht_aux = 248
      END_V107_880 = 428
      MAX_IDX = 228
      V101_SIZE = 124
      V105_SIZE = 146
      V106_SIZE = 170
      V107_SIZE = 228
   End Enum
   ''' <summary>
   ''' Shares its numeric codes with FS_TYPE; only the name for code 0 differs.
   ''' </summary>
   Public Enum FQTY_TYPE As Byte
      GALLONS = 0
      RESISTIVE = 1
      CAPACITIVE = 2
      BOTH = 3
      VOLTS = 4
      NONE = 255
   End Enum
   ''' <summary>
   ''' Stored in the first byte of typ_n_pts; NONE uses the top byte value 255.
   ''' </summary>
   Public Enum FS_TYPE As Byte
      AUTO_SEL = 0
      RESISTIVE = 1
      CAPACITIVE = 2
      BOTH = 3
      VOLTS = 4
      NONE = 255
   End Enum
   ''' <summary>
   ''' Stored as one byte at FUEL_CAL. Code 0 is the completed state, so zero-filled data reads as
   ''' complete.
   ''' </summary>
   Public Enum FUEL_CAL_STATE As Byte
      AUTO_FUEL_CAL_COMPLETE = 0
      AUTO_FUEL_CAL_INIT = 1
      AUTO_FUEL_CAL_WAIT_FOR_FILL = 2
      AUTO_FUEL_CAL_DIR_DETECTION = 3
      AUTO_FUEL_CAL_EMPTY_DETECTION = 4
   End Enum
   Public Enum FUEL_CfgBits As Integer
      ''' <summary>
      ''' The four switch bits make up the upper nibble exposed by FuelCfgBits; the alarm enables in
      ''' bits 3 and 2 are reached through LVLL_Alarm_Enable and LVLR_Alarm_Enable.
      ''' </summary>
      LEFT_SW_HIGH = &H80
      LEFT_SW_LOW = &H40
      RIGHT_SW_HIGH = &H20
      RIGHT_SW_LOW = &H10
      LVLL_ALARM = &H8
      LVLR_ALARM = &H4
      SPARE2 = &H2
      SPARE1 = &H1
   End Enum
   Public Enum LCD_CfgBits As Integer
      ''' <summary>
      ''' One mask per bit of LCD_Cfg, each paired with a Boolean property in the array data region.
      ''' </summary>
      OPTION_BIT_15 = &H8000
      OPTION_BIT_14 = &H4000
      MIRORO_EGT_F = &H2000
      TWIN_PAIR = &H1000
      OPTION_BIT_11 = &H800
      CENTER_TANK = &H400
      OPTION_BIT_9 = &H200
      OPTION_BIT_8 = &H100
      OPTION_BIT_7 = &H80
      OPTION_BIT_6 = &H40
      FORE_AFT_TANKS = &H20
      DEBUG_MSGS = &H10
      TWELVE_HR_CLOCK = &H8
      MIRORO_DISPLAY = &H4
      NO_SMOOTHING = &H2
      SHOW_STATS = &H1
   End Enum
#End Region
End Class
