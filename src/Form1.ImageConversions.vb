' Converts between the raw bytes in Channel_Data_Byte and the text the form shows and edits:
' channel and offset frequencies, channel names, CTCSS/DCS tones, flags and a channel status
' bitmap. Each frequency and tone reader has a writer that encodes the same layout. G_FGet_Freq
' picks the layout for frequencies and tones: binary, most significant byte first, when set, or
' BCD otherwise. Names and DTMF digits map to bytes by their index in ASCII_TAB and DTMF_Disp_TBL.
' Get_Password fills Password_Byte_Tab, and GetMusicTAB fills the shared Temp_TAB with a parsed
' tune.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes the 4-byte offset frequency at Address into MHz text with five decimals. Any value
    ''' outside SFTMinFreq to SFTMaxFreq gives "000.00000" rather than Channel_Freq's empty text.
    ''' </summary>
    Function SFT_Freq(ByVal Address As Integer)
        Dim i As Integer
        Dim Temp_string As String
        Dim Temp_TAB(3) As Byte
        Dim tempValue As Double = 0
        Temp_string = ""
        For i = 0 To 3
            Temp_TAB(i) = Channel_Data_Byte(Address + i)
        Next
        If (G_FGet_Freq) Then
            ' SFT_Freq_Write stores the most significant byte first; BitConverter reads it last.
            Array.Reverse(Temp_TAB)
            ' This layout holds whole Hz, so 600000 Hz is stored as 00 09 27 C0.
            tempValue = BitConverter.ToUInt32(Temp_TAB, 0)
        Else
            ' Bytes are BCD, most significant digits in byte 0, as SFT_Freq_Write stores them; the
            ' sum is in 10 Hz units. Bytes 00 06 00 00 give 60000, times 10 is 600000 Hz, shown
            ' as "000.60000".
            tempValue = tempValue + (((Temp_TAB(0) And &HF0) >> 4) * 10000000)
            tempValue = tempValue + (Temp_TAB(0) And &HF) * 1000000
            tempValue = tempValue + (((Temp_TAB(1) And &HF0) >> 4) * 100000)
            tempValue = tempValue + (Temp_TAB(1) And &HF) * 10000
            tempValue = tempValue + (((Temp_TAB(2) And &HF0) >> 4) * 1000)
            tempValue = tempValue + (Temp_TAB(2) And &HF) * 100
            tempValue = tempValue + (((Temp_TAB(3) And &HF0) >> 4) * 10)
            tempValue = tempValue + (Temp_TAB(3) And &HF) * 1
            tempValue = tempValue * 10
        End If

        ' The limits are compared against the value in Hz, before it is scaled to MHz, and both
        ' limits are inclusive.
        If SFTMaxFreq >= tempValue Then
            If tempValue >= SFTMinFreq Then
                tempValue = tempValue / 1000000
                Temp_string = String.Format("{0:000.00000}", tempValue)
            Else
                Temp_string = "000.00000"
            End If
        Else
            Temp_string = "000.00000"
        End If

        Return (Temp_string)
    End Function
    ''' <summary>
    ''' Reads the 4-byte frequency Channel_Freq_Write stores: BCD, most significant byte first, in
    ''' 10 Hz units. Bytes 14 45 25 00 show as "144.52500". Outside MinFreq to MaxFreq (an empty
    ''' channel's FF FF FF FF among them) the text is "".
    ''' </summary>
    Function Channel_Freq(ByVal Address As Integer)
        Dim i As Integer
        Dim tempValue As Double = 0
        If (G_FGet_Freq) Then
            '二进制，高字节在前，单位Hz
            For i = 0 To 3
                ' Bytes 08 9D 46 C8 build 144525000, shown as "144.52500".
                tempValue = tempValue * 256 + Channel_Data_Byte(Address + i)
            Next
        Else
            '每字节两位BCD数字
            For i = 0 To 3
                ' Each byte appends its two decimal digits: 14 gives 14, then 45 gives 1445, then
                ' 25 gives 144525, and 00 ends at 14452500 before the scaling to Hz.
                tempValue = tempValue * 100 + ((Channel_Data_Byte(Address + i) And &HF0) >> 4) * 10 + (Channel_Data_Byte(Address + i) And &HF)
            Next
            tempValue = tempValue * 10
        End If

        ' MinFreq and MaxFreq are compared in Hz, and a value equal to either limit is kept.
        If tempValue > MaxFreq Or tempValue < MinFreq Then
            Return ("")
        End If
        Return (String.Format("{0:000.00000}", tempValue / 1000000))
    End Function
    ''' <summary>
    ''' Builds the six-character name at Address by using each byte as an index into ASCII_TAB. A
    ''' byte past the table's end adds nothing, so such bytes shorten the name instead of raising an
    ''' error.
    ''' </summary>
    Function Channel_Name(ByVal Address As Integer)

        Dim i As Integer
        Dim Temp_string As String
        Dim Temp_TAB(5) As Byte
        Temp_string = ""
        For i = 0 To 5
            If Channel_Data_Byte(i + Address) > UBound(ASCII_TAB) Then
                Temp_string = Temp_string + ""
            Else
                Temp_string = Temp_string + ASCII_TAB(Channel_Data_Byte(i + Address))
            End If
        Next

        Return (Temp_string)
    End Function
    ''' <summary>
    ''' Decodes the 2-byte tone field at Address into display text. Both bytes FF return Temp_Name;
    ''' CTCSS_DCS_Freq_Write stores FF FF for text that is neither a number nor a D code.
    ''' </summary>
    Function CTCSS_DCS_Freq(ByVal Address As Integer, ByVal Temp_Name As String) 'CTCSS/DCS Freq Get Omitting
        Dim i As Integer
        Dim freq As Double
        Dim Temp_string As String
        Dim Temp_TAB(0) As Byte
        Dim Temp_INT As Integer
        Temp_string = ""
        For i = 0 To 1
            Temp_TAB(0) = Channel_Data_Byte(Address + i)
            ' BitConverter.ToString of one byte gives two hex digits with no dash, so the two
            ' bytes form four hex digits such as "0885".
            Temp_string = Temp_string + BitConverter.ToString(Temp_TAB)
        Next

        If Temp_string = "FFFF" Then
            CTCSS_DCS_Freq = Temp_Name
            Exit Function
        End If

        If False Then
            If Channel_Data_Byte(Address) And &H20 Then
                freq = CLng("&H" + Temp_string) And 511
                Temp_INT = CInt(Oct(freq))
                If Channel_Data_Byte(Address) And &H80 Then
                    Temp_string = "D" + String.Format("{0:D3}", Temp_INT) & "I"
                Else
                    Temp_string = "D" + String.Format("{0:D3}", Temp_INT) & "N"
                End If
            Else
                freq = CDbl("&H" + Temp_string) / 10
                Temp_string = String.Format("{0:###.0}", freq)
            End If
        Else
            ' Bit 80 of the first byte marks a DCS code and bit 40 its inverted form. The low nine
            ' bits hold the code, and Oct turns it back into the octal digits shown: bytes 80 13
            ' give 19, then octal "23", then "D023N".
            If Channel_Data_Byte(Address) And &H80 Then
                freq = CLng("&H" + Temp_string) And 511
                Temp_INT = CInt(Oct(freq))
                If Channel_Data_Byte(Address) And &H40 Then
                    Temp_string = "D" + String.Format("{0:D3}", Temp_INT) & "I"
                Else
                    Temp_string = "D" + String.Format("{0:D3}", Temp_INT) & "N"
                End If
            Else
                ' BCD tone bytes read as decimal digits in their hex text: "0885" becomes 885, and
                ' 885 divided by 10 is 88.5.
                freq = Temp_string / 10
                Temp_string = String.Format("{0:###.0}", freq)
            End If
        End If

        CTCSS_DCS_Freq = Temp_string

    End Function
    ''' <summary>
    ''' Encodes MHz text into the 4 bytes Channel_Freq reads. The text is scaled to Hz in a
    ''' UInteger, so a negative value throws at the conversion.
    ''' </summary>
    Sub Channel_Freq_Write(ByVal Address As Integer, ByVal Temp_Value As String)
        Dim Freq As UInteger
        Dim Temp_TAB(3) As Byte
        Freq = StringConvertToDouble(Temp_Value) * 1000000
        If G_FGet_Freq Then
            ' GetBytes gives the least significant byte first, so the bytes are written in reverse
            ' to put the most significant first.
            Temp_TAB = BitConverter.GetBytes(Freq)
            Channel_Data_Byte(Address + 0) = Temp_TAB(3)
            Channel_Data_Byte(Address + 1) = Temp_TAB(2)
            Channel_Data_Byte(Address + 2) = Temp_TAB(1)
            Channel_Data_Byte(Address + 3) = Temp_TAB(0)
        Else
            ' Each pair of decimal digits is joined to "&h" and parsed as hex, which makes it a
            ' BCD byte: 144.525 gives 144525000 Hz and the bytes 14 45 25 00. Digits below 10 Hz
            ' are dropped. At 1000 MHz or more the first pair exceeds 99, and CByte cannot hold
            ' it.
            Channel_Data_Byte(Address + 0) = CByte("&h" & Freq \ 10000000)
            Channel_Data_Byte(Address + 1) = CByte("&h" & Freq \ 100000 Mod 100)
            Channel_Data_Byte(Address + 2) = CByte("&h" & Freq \ 1000 Mod 100)
            Channel_Data_Byte(Address + 3) = CByte("&h" & (Freq Mod 1000) \ 10)
        End If
    End Sub
    ''' <summary>
    ''' Encodes the offset frequency exactly as Channel_Freq_Write does, in the layout SFT_Freq
    ''' reads back.
    ''' </summary>
    Sub SFT_Freq_Write(ByVal Address As Integer, ByVal Temp_Value As String)
        Dim Freq As UInteger
        Dim Temp_TAB(3) As Byte

      
        Freq = StringConvertToDouble(Temp_Value) * 1000000
        If G_FGet_Freq Then
            Temp_TAB = BitConverter.GetBytes(Freq)
            Channel_Data_Byte(Address + 0) = Temp_TAB(3)
            Channel_Data_Byte(Address + 1) = Temp_TAB(2)
            Channel_Data_Byte(Address + 2) = Temp_TAB(1)
            Channel_Data_Byte(Address + 3) = Temp_TAB(0)
        Else
            Channel_Data_Byte(Address + 0) = CByte("&h" & Freq \ 10000000)
            Channel_Data_Byte(Address + 1) = CByte("&h" & Freq \ 100000 Mod 100)
            Channel_Data_Byte(Address + 2) = CByte("&h" & Freq \ 1000 Mod 100)
            Channel_Data_Byte(Address + 3) = CByte("&h" & (Freq Mod 1000) \ 10)
        End If

    End Sub
    Sub CTCSS_DCS_Freq_Write(ByVal Address As Integer, ByVal Temp_string As String)
        Dim freq As UInteger
        Dim Temp_TAB(1) As Byte
        ' IsNumeric separates a CTCSS tone from a DCS code such as "D023N" or any other text.
        If IsNumeric(Temp_string) Then
            ' A whole number, as a tone may be typed ("67"), is first given its one decimal digit.
            Temp_string = String.Format("{0:###.0}", CDbl(StringConvertToDouble(Temp_string)))
            ' The text then has exactly one decimal digit: "100.0" gives 1000 and "88.5" gives
            ' 885.
            If Temp_string.Length = 5 Then
                freq = Temp_string.Substring(0, 3) + Temp_string.Substring(4, 1)
            Else
                freq = Temp_string.Substring(0, 2) + Temp_string.Substring(3, 1)
            End If
            ' Binary mode writes the tenths as a 16-bit value, most significant byte first, so 885
            ' is 03 75.
            If G_FGet_Freq Then
                Temp_TAB = BitConverter.GetBytes(freq)
                Channel_Data_Byte(Address + 0) = Temp_TAB(1)
                Channel_Data_Byte(Address + 1) = Temp_TAB(0)
            Else
                ' BCD mode writes the same digits as two BCD bytes, 885 as 08 85, which
                ' CTCSS_DCS_Freq reads back as 88.5.
                Channel_Data_Byte(Address + 0) = CByte("&h" & freq \ 100)
                Channel_Data_Byte(Address + 1) = CByte("&h" & freq Mod 100)
            End If
        Else
            ' The text must not be empty here, since Substring(0, 1) throws on an empty string. A
            ' D code is the letter D, three octal digits, then N or I.
            If "D" = Temp_string.Substring(0, 1) Then
                freq = Temp_string.Substring(1, 3)
                ' "&O" makes the three digits read as octal, and Hex turns the value into hex
                ' text, so "023" is 19 and is stored as 00 13 before the flag bits are added.
                Channel_Data_Byte(Address + 1) = CLng("&H" + Hex("&O" & freq)) And &HFF
                Channel_Data_Byte(Address + 0) = (CLng("&H" + Hex("&O" & freq)) And &HFF00) >> 8
                ' N adds bit 80 for DCS, and any other fifth character adds bits 80 and 40 for the
                ' inverted form: "D023N" becomes 80 13 and "D023I" becomes C0 13.
                If "N" = Temp_string.Substring(4, 1) Then Channel_Data_Byte(Address + 0) += &H80 Else Channel_Data_Byte(Address + 0) += &HC0
            Else
                ' Any other text clears the tone to FF FF, which reads back as the caller's
                ' Temp_Name.
                Channel_Data_Byte(Address + 1) = &HFF
                Channel_Data_Byte(Address + 0) = &HFF
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reduces a byte to 0 or 1, with any nonzero value giving 1.
    ''' </summary>
    Function Get_Flag(ByVal i As Byte)
        If i = 0 Then
            i = 0
        Else
            i = 1
        End If
        Return i
    End Function
    ''' <summary>
    ''' Gives the shift direction: 0 when the receive and transmit frequencies are equal, 1 when
    ''' transmit is higher (145.0 and 145.6 give 1), and 2 when it is lower.
    ''' </summary>
    Function Get_SFT_Flag(ByVal RxFreq As Double, ByVal TxFreq As Double)
        If RxFreq = TxFreq Then
            Get_SFT_Flag = 0
        Else
            If (TxFreq > RxFreq) Then
                Get_SFT_Flag = 1
            Else
                Get_SFT_Flag = 2
            End If
        End If
    End Function
    ''' <summary>
    ''' Fills the three bytes of Password_Byte_Tab, with fixed bytes when F_ReadPassword is set or
    ''' else from the text box in the system default encoding. Text shorter than three bytes is
    ''' padded with FF, so "12" gives 31 32 FF, and bytes past the third are ignored.
    ''' </summary>
    Sub Get_Password() 'Get the Password
        Dim i As Integer
        Dim temtabValue As Byte()
        If F_ReadPassword Then
            Password_Byte_Tab(0) = 53 'ASC("5")
            Password_Byte_Tab(1) = 50 'ASC("2")
            Password_Byte_Tab(2) = 48 'ASC("0")
        Else
            temtabValue = System.Text.Encoding.Default.GetBytes(TextBox写频密码.Text)
            For i = 0 To 2
                If i > UBound(temtabValue) Then
                    Password_Byte_Tab(i) = &HFF
                Else
                    Password_Byte_Tab(i) = temtabValue(i)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the first ASCII_TAB index whose character has code Temp, or FF when none matches.
    ''' </summary>
    Function GetASCIINum(ByVal Temp As Byte)
        Dim i As Integer
        For i = 0 To UBound(ASCII_TAB)
            If (Asc(ASCII_TAB(i)) = Temp) Then
                Return i
            End If
        Next
        Return (&HFF)
    End Function
    ''' <summary>
    ''' Looks up a one-character string in ASCII_TAB, the reverse of Channel_Name's mapping. It
    ''' returns FF for a character not in the table.
    ''' </summary>
    Function GetASCIIIndex(ByVal TEMP_String As String)
        Dim NotFound As Byte = &HFF
        Dim i As Integer
        For i = 0 To UBound(ASCII_TAB)
            If TEMP_String = ASCII_TAB(i) Then
                Return i
            End If
        Next
        Return (NotFound)
    End Function
    ''' <summary>
    ''' Runs the same search over DTMF_Disp_TBL by character code, returning FF when nothing
    ''' matches.
    ''' </summary>
    Function GetDTMFNum(ByVal Temp As Byte)
        Dim i As Integer

        For i = 0 To UBound(DTMF_Disp_TBL)
            If Asc(DTMF_Disp_TBL(i)) = Temp Then
                Return i
            End If
        Next
        Return (&HFF)

    End Function
    ''' <summary>
    ''' Sets or clears one channel's bit in a bitmap at Address that holds eight channels per byte,
    ''' with channel 0 in bit 80 of the first byte; channel 10 is bit 20 of Address + 1. "删除" clears
    ''' the bit, "添加" sets it, and any other COM leaves the byte unchanged.
    ''' </summary>
    Sub CHStatus_Write(ByVal CHNo As Integer, ByVal COM As String, ByVal Address As Integer)
        Dim CHStatus_Tab() As Byte = {&H80, &H40, &H20, &H10, 8, 4, 2, 1}
        Address = Address + (CHNo >> 3)
        If COM = "删除" Then
            Channel_Data_Byte(Address) = Channel_Data_Byte(Address) And (Not CHStatus_Tab(CHNo And 7))
        ElseIf COM = "添加" Then
            Channel_Data_Byte(Address) = Channel_Data_Byte(Address) Or CHStatus_Tab(CHNo And 7)
        End If
    End Sub
    ''' <summary>
    ''' Reads the bit CHStatus_Write sets and returns 1 or 0.
    ''' </summary>
    Function CHStatus_Read(ByVal CHNo As Integer, ByVal Address As Integer)
        Dim CHStatus_Tab() As Byte = {&H80, &H40, &H20, &H10, 8, 4, 2, 1}
        Address = Address + (CHNo >> 3)
        If Channel_Data_Byte(Address) And CHStatus_Tab(CHNo And 7) Then Return (1) Else Return (0)
    End Function
    ''' <summary>
    ''' Parses a tune in numbered notation into the shared Temp_TAB: byte 0 is the note count, byte
    ''' 1 is MuteDelay, and each note then takes a code byte and a length byte. FF FF ends the
    ''' table, or FE FF when the tune ends with "@". The string must end with "0" or "@", since the
    ''' loop exits only there and reading past the end throws.
    ''' </summary>
    Public Sub GetMusicTAB(ByVal TEMP_String As String, ByVal TONEDelay As Int32, ByVal MuteDelay As Int32)
        Dim i As Int32 = 0 '音符指针
        Dim j As Int32 = 2 '转换表指针
        Dim Counter As Int32 = 0 '音符计数器
        While True
            ' A single "|" bar mark is skipped before the character after it is examined.
            If (TEMP_String(i) = "|") Then
                i += 1
            End If

            ' The header is written only here, once the note count is known; the end marker
            ' follows the last length byte.
            If (TEMP_String(i) = "0" Or TEMP_String(i) = "@") Then
                Temp_TAB(0) = Counter
                Temp_TAB(1) = MuteDelay
                If TEMP_String(i) = "0" Then
                    Temp_TAB(j) = &HFF
                Else
                    Temp_TAB(j) = &HFE
                End If
                Temp_TAB(j + 1) = &HFF
                Exit Sub
            End If
            ' A note from 1 to 7 followed by "," is coded 0 to 6, one followed by "'" is coded 14
            ' to 20, and any other is coded 7 to 13, so "5'" gives 18. "0" is not a note, and 8
            ' and 9 are skipped.
            If Asc(TEMP_String(i)) > 48 And Asc(TEMP_String(i)) < 56 Then '1-7
                Counter = Counter + 1
                Select Case TEMP_String(i + 1)
                    Case ","c
                        Temp_TAB(j) = Asc(TEMP_String(i)) - 48 - 1
                        i = i + 2
                    Case "'"c
                        Temp_TAB(j) = Asc(TEMP_String(i)) - 48 + 14 - 1
                        i = i + 2
                    Case Else
                        Temp_TAB(j) = Asc(TEMP_String(i)) - 48 + 7 - 1
                        i = i + 1
                End Select
                j = j + 1
            ElseIf InStr("-_.", TEMP_String(i)) = 0 Then
                ' Any other character is passed over, so the read index always moves on.
                i = i + 1
                Continue While
            End If
            ' Each length starts at TONEDelay; "-" adds TONEDelay, "_" halves it and "." adds half
            ' of it. With TONEDelay 20, "1-2_0" gives codes 7 and 8 with lengths 40 and 10, a
            ' count of 2, then FF FF.
            Temp_TAB(j) = TONEDelay
            While (TEMP_String(i) = "-" Or TEMP_String(i) = "_" Or TEMP_String(i) = ".")
                Select Case TEMP_String(i)
                    Case "-"c
                        Temp_TAB(j) += TONEDelay
                    Case "_"c
                        Temp_TAB(j) /= 2
                    Case "."c
                        Temp_TAB(j) += Temp_TAB(j) / 2
                End Select
                i = i + 1
            End While
            j = j + 1
        End While
    End Sub

End Class
