Public Class CRC16

#Region "CRC Routines"
  ''' <summary>
  ''' LookupHigh and LookupLow hold the high and low bytes of one 16-entry table, indexed by a 4-bit
  ''' value.
  ''' </summary>
  Private LookupHigh() As Byte = {&H0, &H10, &H20, &H30, &H40, &H50, &H60, &H70, _
                                  &H81, &H91, &HA1, &HB1, &HC1, &HD1, &HE1, &HF1}

  Private LookupLow() As Byte = {0, 33, 66, 99, 132, 165, 198, 231, 8, 41, _
                                 74, 107, 140, 173, 206, 239}

  Private CRC16_High As Byte = &HFF
  Private CRC16_Low As Byte = &HFF

  Public Function ComputeCRC16(ByVal str As String) As Integer
    Dim c As Byte
    ' Both bytes are reset to &HFF on every call, so each result depends only on str.
    CRC16_High = &HFF
    CRC16_Low = &HFF
    For Each c In System.Text.Encoding.ASCII.GetBytes(str)
      CRC16_Update(c)
    Next
    ' The result is always 0 to 65535.
    Return (CRC16_High * 256 + CRC16_Low)
  End Function

#End Region

#Region "Standard Encode/Decode routines (available in the F/W)"
  '****************************************************************
  ' Class: CRC16
  ' Method: EncodeKey
  '****************************************************************
  ' Input Parameters:    target_record  - unique record to generate an encode/decode key for
  '                      SerialNo       - 16 bit serial number of the target hardware
  ' Return Value: String  (empty string on error)
  ' Description:
  '  This function is used to generate an ENCODE/DECODE key for
  '  a set point made in the transition board's EEPROM.  Calling
  '  this function during sequencing of SP's into the EEPROM will
  '  result in a failure to get a final passing certificate of calibration.
  '  It would defeat the purpose of being Calibrated.
  Public Function EncodeKey(ByVal target_record As Short, ByVal SerialNo As Short) As String
    Try
      ' A separate instance leaves this object's CRC state untouched.
      Dim crcCalc As New CRC16

      Dim id As Long = Nothing
      Dim crc As Long = Nothing
      Dim keycode As String = Nothing

      'input desired record number
      'input serial number of the target for which this key is valid
      id = target_record * 5252
      id += (SerialNo + 3)         'to differentiate serial zero from everything else

      keycode = id.ToString
      crc = crcCalc.ComputeCRC16(keycode)
      keycode += "-" + crc.ToString("X4")
      Return (keycode)

    Catch ex As Exception
      Return ("")
    End Try
  End Function

  '****************************************************************
  ' Class: CRC16
  ' Method: DecodeKey
  '****************************************************************
  ' Input Parameters:    Key            - string for the generated key
  '                      SerialNo       - 16bit serial number of the target hardware
  ' Return Value: Integer (-1 on error)
  ' Description:
  '  This function is used to generate an ENCODE/DECODE key for
  '  a set point made in the transition board's EEPROM.  Calling
  '  this function during SP's into the EEPROM will result in a failure
  '  to get a final passing certificate of calibration.
  '  It would defeat the purpose of being Calibrated.
  '
  Public Function DecodeKey(ByVal Key As String, ByVal SerialNo As Short) As Integer
    Dim crcCalc As New CRC16
    ' Key must contain "-"; without it, reading Key_Array(1) throws instead of returning -1.
    Dim Key_Array() As String = Key.Split(CType("-", Char))

    Dim key_str As String = Key_Array(0)
    Dim crc_str As String = Key_Array(1)
    Dim decode_id As Long = 0
    Dim crc As Long = Nothing
    Dim target_record As Short = -1

    decode_id = Val(key_str)
    crc = Val("&H" + crc_str)

    ' Val reads a four-digit hex value with the top bit set as negative, e.g. &HFFFF as -1; adding
    ' &H10000 restores 65535 to match ComputeCRC16.
    If (crc < 0) Then crc = &H10000 + crc
    ' decode_id holds the CRC of the numeric text here, not the id; it is parsed again below.
    decode_id = crcCalc.ComputeCRC16(key_str)

    If decode_id <> crc Then
      'either the hex key or the numeric part of the key has been tampered with
      Return (-1)
    Else
      'split serial and target record numbers
      decode_id = Val(key_str)

      ' Example: 10607 with serial 100 gives 10504 = 2*5252, so record 2; serial 101 gives 10503,
      ' remainder 5251, so -1.
      decode_id = decode_id - (SerialNo + 3)
      'if the serial number does not match the base SN, the inital modular division fails
      If (decode_id Mod 5252) > 0 Then
        Return (-1)
      Else
        ' The division yields a Double; the Mod test above makes it exact.
        target_record = CType(decode_id / 5252, Int16)       'Ensures its still an int
      End If
    End If

    Return (target_record)
  End Function
#End Region

#Region "Private Class Methods"
  Private Sub Update4Bits(ByVal val As Byte)
    Dim index As Short
    Dim tmp_h, tmp_l As Byte

    ' The top nibble of the state, XORed with the input nibble, picks the table entry; the Byte
    ' shifts below drop bits moved past eight.
    index = (CRC16_High >> 4)
    index = index Xor val
    CRC16_High = (CRC16_High << 4) Or (CRC16_Low >> 4)
    CRC16_Low = CRC16_Low << 4

    tmp_h = LookupHigh(index And &HF)
    tmp_l = LookupLow(index And &HF)
    CRC16_High = CRC16_High Xor tmp_h
    CRC16_Low = CRC16_Low Xor tmp_l
  End Sub

  Private Sub CRC16_Update(ByVal val As Byte)
    ' High nibble first, then low; swapping them changes every key.
    Update4Bits(val >> 4)                                ' Upper nybble
    Update4Bits(CType(val And &HF, Byte))                ' Lower nybble
  End Sub
#End Region


End Class
