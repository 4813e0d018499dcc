' Copies a device configuration buffer, read byte by byte through Channel_Data_Byte, into the
' form's controls; Channel_Data_Read is the only routine here. The F_Debugging and F_ReadPassword
' flags choose one of three views: the normal view (base settings, one DataGridView1 row per
' channel, then global options), a password-only view, or a debugging view that fills
' NumericUpDown and text boxes with hardware parameters. Decoding leans on class helpers such as
' Channel_Freq, CTCSS_DCS_Freq, SFT_Freq, Channel_Name, CHStatus_Read and Channel_Nop, and on the
' ASCII_TAB and DTMF_Disp_TBL lookup tables. Most fields sit at fixed byte offsets written as 2 *
' N. Flag bytes are split with the Bit0..Bit7 masks and right shifts into SelectedIndex or Checked
' values. The routine only shows what is already in the buffer, and the debugging view also writes
' a few bytes back into it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "通道数据读入显示"
    '读入所有的通道数据
    Sub Channel_Data_Read()
        ' LoopA counts channels, LoopB walks bytes inside a field, and LoopC holds the base byte
        ' offset of the block being decoded; in the debugging view LoopB also holds a 16-bit noise
        ' word.
        Dim LoopA As Integer
        Dim LoopB As Integer
        Dim LoopC As Integer
        ' TempD carries the reference crystal and 中频 values while they are scaled to a number
        ' shown with five decimal places.
        Dim TempD As Double
        '-----------------------------------------------------------------------------
        Dim TempF As UInt32
        ' Only elements 0 to 3 are used; BitConverter.ToUInt32 reads four bytes from index 0, so
        ' the array must keep at least four.
        Dim TempByte(5) As Byte
        '-----------------------------------------------------------------------------

        If F_Debugging = False Then

            '基本设置
            If (F_ReadPassword = False) Then
                '接收发射频率
                TextBox接收频率.Text = Channel_Freq(C_FRAddress)
                ' The transmit frequency sits 4 bytes after the receive frequency, the same layout
                ' the channel table uses.
                TextBox发射频率.Text = Channel_Freq(C_FRAddress + 4)
                ' Tone codes sit at +8 (decode) and +10 (encode); each call passes the combo's
                ' first item as the second argument of CTCSS_DCS_Freq.
                ComboBox亚音频解码.Text = CTCSS_DCS_Freq(C_FRAddress + 8, ComboBox亚音频解码.Items.Item(0))

                ComboBox亚音频编码.Text = CTCSS_DCS_Freq(C_FRAddress + 10, ComboBox亚音频编码.Items.Item(0))
                ' Byte +12 packs eight settings: bits 0-1 give a 0-3 index and bits 2-7 each give
                ' 0 or 1. For 0x35, ComboBox繁忙禁发 gets 1, bit 2 gives 1, bit 3 gives 0, bits 4 and
                ' 5 give 1, and bits 6 and 7 give 0.
                ComboBox繁忙禁发.SelectedIndex = Channel_Data_Byte(C_FRAddress + 12) And (Bit0 Or Bit1)
                ComboBox宽窄带.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 12) And Bit2) >> 2
                ComboBoxCompanding.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 12) And Bit3) >> 3
                ComboBox扫描添加.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 12) And Bit4) >> 4
                ComboBox发射功率.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 12) And Bit5) >> 5
                ComboBoxSCR.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 12) And Bit6) >> 6
                ComboBoxDTMF.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 12) And Bit7) >> 7
                ' Byte +13 holds bit 5 and bit 6 as single flags; bits 3-4 shifted right by 3 give
                ' a 0-3 index, so 0x18 selects index 3.
                ComboBox倒频.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 13) And Bit5) >> 5
                ComboBox耳语.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 13) And Bit6) >> 6
                ComboBox差频方向.SelectedIndex = (Channel_Data_Byte(C_FRAddress + 13) And (Bit4 Or Bit3)) >> 3
                ' The offset value is read from C_OFFSETAddress, apart from the frequency pair.
                TextBox差频值.Text = SFT_Freq(C_OFFSETAddress)

                '通道处理
                For LoopA = 0 To CHSUM - 1
                    '显示实际数据
                    DataGridView1.Item("Column接收频率", LoopA).Value = Channel_Freq(LoopA * 16 + C_CHAddress)
                    ' Each channel owns a 16-byte record at C_CHAddress + LoopA * 16, so channel 3
                    ' starts 48 bytes in.
                    DataGridView1.Item("Column发射频率", LoopA).Value = Channel_Freq(LoopA * 16 + C_CHAddress + 2 * 2)
                    ' F_None is a shared field, so it is cleared for every row before the two
                    ' blank tests; without this, one blank channel would blank every later row.
                    F_None = False
                    ' A channel counts as blank when Channel_Freq leaves the receive cell as an
                    ' empty string.
                    If DataGridView1.Item("Column接收频率", LoopA).Value = "" Then '空白
                        F_None = True
                    End If

                    ' A False result from CHStatus_Read also marks the row blank, even when a
                    ' receive frequency was decoded.
                    If (CHStatus_Read(LoopA, C_CHSaveTabAddress)) Then '说有状态数据读出有效
                    Else
                        F_None = True
                    End If
                    '显示通道的各种状态
                    If (F_None = True) Then '若没有数据,则显示黑色
                        ' Blank rows go to Channel_Nop and skip all further column decoding,
                        ' including the name.
                        Channel_Nop(LoopA)
                    Else
                        ' Combo-box cells only accept values present in their column's Items, so
                        ' an unlisted tone text is added first; Contains prevents duplicates, and
                        ' the list keeps growing across reads.
                        If Not (Column亚音频解码.Items.Contains(CTCSS_DCS_Freq(LoopA * 16 + C_CHAddress + 2 * 4, Column亚音频解码.Items.Item(0)))) Then
                            Column亚音频解码.Items.Add(CTCSS_DCS_Freq(LoopA * 16 + C_CHAddress + 2 * 4, Column亚音频解码.Items.Item(0)))
                        End If
                        DataGridView1.Item("Column亚音频解码", LoopA).Value = CTCSS_DCS_Freq(LoopA * 16 + C_CHAddress + 2 * 4, Column亚音频解码.Items.Item(0))

                        If Not (Column亚音频编码.Items.Contains(CTCSS_DCS_Freq(LoopA * 16 + C_CHAddress + 2 * 5, Column亚音频编码.Items.Item(0)))) Then
                            Column亚音频编码.Items.Add(CTCSS_DCS_Freq(LoopA * 16 + C_CHAddress + 2 * 5, Column亚音频编码.Items.Item(0)))
                        End If
                        DataGridView1.Item("Column亚音频编码", LoopA).Value = CTCSS_DCS_Freq(LoopA * 16 + C_CHAddress + 2 * 5, Column亚音频编码.Items.Item(0))


                        ' Cells receive item text looked up by index, so every decoded index must
                        ' exist in the column's Items; bits 0-1 can reach 3, which needs four
                        ' entries.
                        DataGridView1.Item("Column繁忙禁发", LoopA).Value = Column繁忙禁发.Items.Item(Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2) And (Bit0 Or Bit1))
                        DataGridView1.Item("Column宽窄带", LoopA).Value = Column宽窄带.Items.Item((Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2) And Bit2) >> 2)
                        DataGridView1.Item("Column压扩", LoopA).Value = Column压扩.Items.Item((Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2) And Bit3) >> 3)
                        DataGridView1.Item("Column扫描添加", LoopA).Value = Column扫描添加.Items.Item((Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2) And Bit4) >> 4)
                        DataGridView1.Item("Column发射功率", LoopA).Value = Column发射功率.Items.Item((Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2) And Bit5) >> 5)
                        DataGridView1.Item("Column扰频", LoopA).Value = Column扰频.Items.Item((Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2) And Bit6) >> 6)
                        DataGridView1.Item("ColumnDTMF", LoopA).Value = ColumnDTMF.Items.Item((Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2) And Bit7) >> 7)
                        ' 倒频 and 耳语 use the same bits of byte +13 as the base settings; 差频方向 is
                        ' not set for grid rows.
                        DataGridView1.Item("Column倒频", LoopA).Value = Column倒频.Items.Item((Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2 + 1) And Bit5) >> 5)
                        DataGridView1.Item("Column耳语", LoopA).Value = Column耳语.Items.Item((Channel_Data_Byte(LoopA * 16 + C_CHAddress + 6 * 2 + 1) And Bit6) >> 6)


                        ' Names take 8 bytes per channel from C_CHNameAddress, separate from the
                        ' 16-byte channel records.
                        DataGridView1.Item("Column信道别名", LoopA).Value = Channel_Name(LoopA * 8 + C_CHNameAddress)

                    End If

                Next

                ' Global options start at byte 3280 (2 * 1640); bytes +0 to +5 and +10 to +15 are
                ' whole-byte indexes, and +6 to +9 are bit-packed.
                LoopC = 2 * 1640
                ComboBox自动关机.SelectedIndex = Channel_Data_Byte(LoopC + 0)
                ComboBox静噪等级.SelectedIndex = Channel_Data_Byte(LoopC + 1)
                ComboBox声控增益.SelectedIndex = Channel_Data_Byte(LoopC + 2)
                ComboBox超时禁发.SelectedIndex = Channel_Data_Byte(LoopC + 3)
                ComboBox声控延时.SelectedIndex = Channel_Data_Byte(LoopC + 4)
                ComboBox优先信道.SelectedIndex = Channel_Data_Byte(LoopC + 5)
                ' Byte +6 holds two 2-bit indexes (bits 0-1 and 2-3) and flags at bits 4, 6 and 7.
                ' For 0x9E: 消除尾音 gets 2, PTTID发射 gets 3, 侧音 and DebugMode are checked, and 中功率 is
                ' not.
                ComboBox消除尾音.SelectedIndex = (Channel_Data_Byte(LoopC + 6) And (Bit0 Or Bit1))
                ComboBoxPTTID发射.SelectedIndex = (Channel_Data_Byte(LoopC + 6) And (Bit2 Or Bit3)) >> 2
                ' Checked takes the masked integer directly; any nonzero result such as 16
                ' converts to True, so the shifted forms on later lines give the same outcome.
                CheckBox侧音.Checked = Channel_Data_Byte(LoopC + 6) And Bit4
                CheckBox中功率.Checked = Channel_Data_Byte(LoopC + 6) And Bit6
                CheckBoxDebugMode.Checked = Channel_Data_Byte(LoopC + 6) And Bit7
                CheckBox按键音.Checked = Channel_Data_Byte(LoopC + 7) And Bit0
                CheckBox省电.Checked = Channel_Data_Byte(LoopC + 7) And Bit1
                ' Bits 6-7 of byte +7 shifted right by 6 give an index of 0-3, so 0xC0 selects 3.
                ComboBox紧急呼叫开关.SelectedIndex = (Channel_Data_Byte(LoopC + 7) And (Bit6 Or Bit7)) >> 6
                ' Byte +8: bits 0-1 form a 0-3 index, bit 3 an index of 0 or 1, and bits 2 and 4-7
                ' drive check boxes.
                ComboBox扫描模式.SelectedIndex = Channel_Data_Byte(LoopC + 8) And (Bit0 Or Bit1)
                CheckBox收音机自动切换.Checked = (Channel_Data_Byte(LoopC + 8) And Bit2) >> 2
                ComboBox键盘锁.SelectedIndex = (Channel_Data_Byte(LoopC + 8) And Bit3) >> 3
                CheckBox显示信道别名.Checked = (Channel_Data_Byte(LoopC + 8) And Bit4) >> 4
                CheckBox显示PTTID.Checked = Channel_Data_Byte(LoopC + 8) And Bit5
                CheckBox键锁定.Checked = Channel_Data_Byte(LoopC + 8) And Bit6
                CheckBox扩频.Checked = Channel_Data_Byte(LoopC + 8) And Bit7
                ' Byte +9 gives two 2-bit indexes from bits 0-1 and 2-3, plus a flag at bit 7.
                ComboBox背光灯.SelectedIndex = Channel_Data_Byte(LoopC + 9) And (Bit0 Or Bit1)
                ComboBox工作模式.SelectedIndex = (Channel_Data_Byte(LoopC + 9) And (Bit2 Or Bit3)) >> 2
                CheckBox启用收音机.Checked = (Channel_Data_Byte(LoopC + 9) And Bit7) >> 7
                ComboBoxCall铃.SelectedIndex = Channel_Data_Byte(LoopC + 10)
                ComboBox发射结束音.SelectedIndex = Channel_Data_Byte(LoopC + 11)
                ComboBox紧急信道.SelectedIndex = Channel_Data_Byte(LoopC + 12)
                ComboBox步进频率.SelectedIndex = Channel_Data_Byte(LoopC + 13)
                ComboBox背光灯模式.SelectedIndex = Channel_Data_Byte(LoopC + 15)

                '--------------------------------------------------------------
                LoopC = 2 * 1633 + 1
                ' These timing fields start at odd offset 3267 (2 * 1633 + 1); each byte is
                ' multiplied by 10 and written as combo text, so byte 25 shows 250.
                ComboBox预载波时间.Text = (Channel_Data_Byte(LoopC) * 10)
                ComboBox首位DTMF码延时.Text = (Channel_Data_Byte(LoopC + 1)) * 10
                ComboBox特殊码延时.Text = (Channel_Data_Byte(LoopC + 2)) * 10
                ComboBox数码间隔时间.Text = (Channel_Data_Byte(LoopC + 3)) * 10
                ComboBox数码延时时间.Text = (Channel_Data_Byte(LoopC + 4)) * 10

                '开机屏显2
                LoopC = 2 * 1552
                ' TextBox开机显示2 is rebuilt from six bytes at 3104 (2 * 1552), each byte an index
                ' into ASCII_TAB.
                TextBox开机显示2.Text = ""
                For LoopB = 0 To 5
                    ' A byte above UBound(ASCII_TAB) appends nothing, which avoids an index error;
                    ' the text gets shorter and the loop keeps going.
                    If (Channel_Data_Byte(LoopB + LoopC) > UBound(ASCII_TAB)) Then
                        TextBox开机显示2.Text = TextBox开机显示2.Text & ""
                    Else
                        TextBox开机显示2.Text = TextBox开机显示2.Text & ASCII_TAB(Channel_Data_Byte(LoopB + LoopC))
                    End If
                Next
                '开机屏显1
                LoopC = 2 * 1556
                ' TextBox开机显示1 is decoded the same way from 3112 (2 * 1556), eight bytes after the
                ' first field.
                TextBox开机显示1.Text = ""
                For LoopB = 0 To 5
                    If (Channel_Data_Byte(LoopB + LoopC) > UBound(ASCII_TAB)) Then
                        TextBox开机显示1.Text = TextBox开机显示1.Text & ""
                    Else
                        TextBox开机显示1.Text = TextBox开机显示1.Text & ASCII_TAB(Channel_Data_Byte(LoopB + LoopC))
                    End If
                Next
                'PTTID 计算开始
                LoopC = 2 * 1576

                ' TextBoxPTTID gets up to 16 DTMF symbols from byte 3152 (2 * 1576).
                TextBoxPTTID.Text = ""
                For LoopB = 0 To 15
                    ' A byte of 255 ends the code early, so bytes 1, 2, 3, 255 give
                    ' DTMF_Disp_TBL(1), (2) and (3) only.
                    If Channel_Data_Byte(LoopB + LoopC) = 255 Then
                        Exit For
                    End If
                    ' Other bytes beyond DTMF_Disp_TBL are skipped without ending the loop.
                    If (Channel_Data_Byte(LoopB + LoopC) > UBound(DTMF_Disp_TBL)) Then
                        TextBoxPTTID.Text = TextBoxPTTID.Text & ""
                    Else
                        TextBoxPTTID.Text = TextBoxPTTID.Text & DTMF_Disp_TBL(Channel_Data_Byte(LoopB + LoopC))
                    End If
                Next


                '--------------------------------------------------------------
                LoopC = 2 * 20
                '电子串号
                Dim TempByteN(7) As Byte
                ' The 8 bytes at offset 40 are copied raw, with no terminator check.
                For LoopB = 0 To 7
                    TempByteN(LoopB) = Channel_Data_Byte(LoopB + LoopC)
                Next

                ' Encoding.Default follows the machine's settings, so the same bytes can display
                ' differently on other systems; zero bytes stay in the text as U+0000 characters.
                TextBox电子串号.Text = New String(System.Text.Encoding.Default.GetChars(TempByteN))


                '--------------------------------------------------
            Else

                '密码显示
                LoopC = C_PasswordAddress
                ' Only the first three of the eight elements are filled from C_PasswordAddress;
                ' the five zero bytes left over also decode, as U+0000 characters after the three
                ' password characters.
                Dim TempByteN(7) As Byte
                For LoopB = 0 To 2
                    TempByteN(LoopB) = Channel_Data_Byte(LoopB + LoopC)
                Next
                TextBox显示写频密码.Text = New String(System.Text.Encoding.Default.GetChars(TempByteN))
            End If
        Else


            '-----------------------------------------------------------------------
            LoopC = 2 * 8
            '-----------------------------------------------------------------------
            '频段选择
            LoopC = 2 * 64
            ' The range limits are stored in reverse order: the maximum at 128 (2 * 64) and the
            ' minimum 4 bytes later, at 132.
            TextBox最小频率范围.Text = Channel_Freq(LoopC + 2 * 2)
            TextBox最大频率范围.Text = Channel_Freq(LoopC)

            LoopC = 2 * 72
            '音频设置
            NumericUpDownSI_CTRL0.Value = Channel_Data_Byte(LoopC)
            ' Setting NumericUpDown.Value outside Minimum..Maximum throws
            ' ArgumentOutOfRangeException, so each control's range must cover the raw value read
            ' here.
            NumericUpDownSI_CTRL1.Value = Channel_Data_Byte(LoopC + 1)
            ' For byte +2 = 0xE5, AAF_G takes bits 0-2 (5) and VOC_CTRL takes bits 5-7 (7).
            NumericUpDownAAF_G.Value = Channel_Data_Byte(LoopC + 2) And 7
            NumericUpDownVOC_CTRL.Value = (Channel_Data_Byte(LoopC + 2) >> 5) And 7
            NumericUpDownCOMP_T.Value = (Channel_Data_Byte(LoopC + 3) >> 4) And 15
            NumericUpDownCOMP_CTRL.Value = Channel_Data_Byte(LoopC + 4)
            NumericUpDownFNG_TX.Value = Channel_Data_Byte(LoopC + 6)
            ' TX_G drops bit 0 of byte +7, and the two 幅度 fields keep only bits 6-7 of bytes +12
            ' and +13, giving 0-3.
            NumericUpDownTX_G.Value = Channel_Data_Byte(LoopC + 7) >> 1
            NumericUpDownFNG_RX.Value = Channel_Data_Byte(LoopC + 8)
            NumericUpDown宽带幅度.Value = Channel_Data_Byte(LoopC + 12) >> 6
            NumericUpDown窄带幅度.Value = Channel_Data_Byte(LoopC + 13) >> 6
            NumericUpDown_Whish_G.Value = Channel_Data_Byte(LoopC + 14)

            '参考晶体
            LoopC = 2 * 80
            ' Bit 0 of bytes 160 and 162 is cleared in the shared buffer itself, so later use of
            ' the buffer sees the cleared bits.
            Channel_Data_Byte(LoopC + 0) = Channel_Data_Byte(LoopC + 0) And 254
            Channel_Data_Byte(LoopC + 2) = Channel_Data_Byte(LoopC + 2) And 254
            ' The bytes go in reverse order into a UInt32 that little-endian hosts read as b160 *
            ' 65536 + b161 * 256 + b162, with the fourth byte zero.
            TempByte(0) = Channel_Data_Byte(LoopC + 2)
            TempByte(1) = Channel_Data_Byte(LoopC + 1)
            TempByte(2) = Channel_Data_Byte(LoopC + 0)
            TempByte(3) = 0
            TempD = BitConverter.ToUInt32(TempByte, 0)
            ' The count is multiplied by 2500 and divided by 1,000,000: bytes 00 28 A0 give 10400,
            ' then 26,000,000, shown as 026.00000.
            TempD = TempD * 2500
            TempD = TempD / 1000000
            TextBox参考晶体.Text = String.Format("{0:000.00000}", TempD)
            ' Byte 166 holds two flags: bit 0 drives CheckBox高本振 and bit 1 drives CheckBoxDCS解码取反.
            If (Channel_Data_Byte(LoopC + 3 * 2) And Bit0) Then
                CheckBox高本振.Checked = True
            Else
                CheckBox高本振.Checked = False
            End If
            If (Channel_Data_Byte(LoopC + 3 * 2) And Bit1) Then
                CheckBoxDCS解码取反.Checked = True
            Else
                CheckBoxDCS解码取反.Checked = False
            End If

            '中频
            TempD = 0
            ' Bytes 167-170 hold eight packed BCD digits, most significant first, then are scaled
            ' by 10 and divided by 1,000,000. Bytes 02 14 50 00 give 2145000, then 21.45, shown as
            ' 021.45000. Nibbles above 9 are not rejected.
            TempD = TempD + ((Channel_Data_Byte(LoopC + 7) And &HF0) >> 4) * 10000000
            TempD = TempD + (Channel_Data_Byte(LoopC + 7) And &HF) * 1000000
            TempD = TempD + ((Channel_Data_Byte(LoopC + 7 + 1) And &HF0) >> 4) * 100000
            TempD = TempD + (Channel_Data_Byte(LoopC + 7 + 1) And &HF) * 10000
            TempD = TempD + ((Channel_Data_Byte(LoopC + 7 + 2) And &HF0) >> 4) * 1000
            TempD = TempD + (Channel_Data_Byte(LoopC + 7 + 2) And &HF) * 100
            TempD = TempD + ((Channel_Data_Byte(LoopC + 7 + 3) And &HF0) >> 4) * 10
            TempD = TempD + (Channel_Data_Byte(LoopC + 7 + 3) And &HF) * 1
            TempD = TempD * 10
            TempD = TempD / 1000000

            TextBox中频.Text = String.Format("{0:000.00000}", TempD)

            '电源检测参数
            LoopC = 2 * 88

            ' Seven bytes at 176 (2 * 88) go straight into the controls without scaling.
            NumericUpDown待机低电.Value = Channel_Data_Byte(LoopC)
            NumericUpDown待机1格.Value = Channel_Data_Byte(LoopC + 1)
            NumericUpDown待机2格.Value = Channel_Data_Byte(LoopC + 2)
            NumericUpDown发射低电.Value = Channel_Data_Byte(LoopC + 3)
            NumericUpDown发射1格.Value = Channel_Data_Byte(LoopC + 4)
            NumericUpDown发射2格.Value = Channel_Data_Byte(LoopC + 5)
            NumericUpDown最高电压.Value = Channel_Data_Byte(LoopC + 6)

            '自动断电参数
            LoopC = 2 * 93
            '省电关闭
            TextBox省电关闭.Text = Channel_Data_Byte(LoopC)
            '省电接收
            TextBox省电接收.Text = Channel_Data_Byte(LoopC + 1)
            '进入省电
            TextBox进入省电.Text = Channel_Data_Byte(LoopC + 2)

            '限制发射，接收频率
            LoopC = 2 * 144

            ' Offset 288 (2 * 144) holds six 4-digit packed BCD numbers, two bytes each, high
            ' nibble first; bytes 01 36 give 136, and 99 99 gives 9999.
            TempF = ((Channel_Data_Byte(LoopC + 0) And &HF0) >> 4) * 1000
            TempF = TempF + (Channel_Data_Byte(LoopC + 0) And &HF) * 100
            TempF = TempF + ((Channel_Data_Byte(LoopC + 1) And &HF0) >> 4) * 10
            TempF = TempF + (Channel_Data_Byte(LoopC + 1) And &HF) * 1
            TextBox低频率.Text = (TempF)

            TempF = ((Channel_Data_Byte(LoopC + 2) And &HF0) >> 4) * 1000
            TempF = TempF + (Channel_Data_Byte(LoopC + 2) And &HF) * 100
            TempF = TempF + ((Channel_Data_Byte(LoopC + 3) And &HF0) >> 4) * 10
            TempF = TempF + (Channel_Data_Byte(LoopC + 3) And &HF) * 1
            TextBox中频率.Text = (TempF)

            TempF = ((Channel_Data_Byte(LoopC + 4) And &HF0) >> 4) * 1000
            TempF = TempF + (Channel_Data_Byte(LoopC + 4) And &HF) * 100
            TempF = TempF + ((Channel_Data_Byte(LoopC + 5) And &HF0) >> 4) * 10
            TempF = TempF + (Channel_Data_Byte(LoopC + 5) And &HF) * 1
            TextBox高频率.Text = (TempF)

            TempF = ((Channel_Data_Byte(LoopC + 6) And &HF0) >> 4) * 1000
            TempF = TempF + (Channel_Data_Byte(LoopC + 6) And &HF) * 100
            TempF = TempF + ((Channel_Data_Byte(LoopC + 7) And &HF0) >> 4) * 10
            TempF = TempF + (Channel_Data_Byte(LoopC + 7) And &HF) * 1
            TextBoxCTC低频率.Text = (TempF)

            TempF = ((Channel_Data_Byte(LoopC + 8) And &HF0) >> 4) * 1000
            TempF = TempF + (Channel_Data_Byte(LoopC + 8) And &HF) * 100
            TempF = TempF + ((Channel_Data_Byte(LoopC + 9) And &HF0) >> 4) * 10
            TempF = TempF + (Channel_Data_Byte(LoopC + 9) And &HF) * 1
            TextBoxCTC中频率.Text = (TempF)

            TempF = ((Channel_Data_Byte(LoopC + 10) And &HF0) >> 4) * 1000
            TempF = TempF + (Channel_Data_Byte(LoopC + 10) And &HF) * 100
            TempF = TempF + ((Channel_Data_Byte(LoopC + 11) And &HF0) >> 4) * 10
            TempF = TempF + (Channel_Data_Byte(LoopC + 11) And &HF) * 1
            TextBoxCTC高频率.Text = (TempF)

            '功率设置+频偏设置
            LoopC = 2 * 152

            ' Bytes 304 to 315 (2 * 152 onward) are twelve raw values, copied in groups of three.
            NumericUpDownPowLDaoL.Value = Channel_Data_Byte(LoopC + 0)
            NumericUpDownPowLDaoM.Value = Channel_Data_Byte(LoopC + 1)
            NumericUpDownPowLDaoH.Value = Channel_Data_Byte(LoopC + 2)
            NumericUpDownPowHDaoL.Value = Channel_Data_Byte(LoopC + 3)
            NumericUpDownPowHDaoM.Value = Channel_Data_Byte(LoopC + 4)
            NumericUpDownPowHDaoH.Value = Channel_Data_Byte(LoopC + 5)
            NumericUpDownPowMDaoL.Value = Channel_Data_Byte(LoopC + 6)
            NumericUpDownPowMDaoM.Value = Channel_Data_Byte(LoopC + 7)
            NumericUpDownPowMDaoH.Value = Channel_Data_Byte(LoopC + 8)
            NumericUpDownFMDevL.Value = Channel_Data_Byte(LoopC + 9)
            NumericUpDownFMDevM.Value = Channel_Data_Byte(LoopC + 10)
            NumericUpDownFMDevH.Value = Channel_Data_Byte(LoopC + 11)


            LoopC = 2 * 160
            ' The block at 320 is read in groups of three at +0, +6 and +12; bytes +3 to +5 and +9
            ' to +11 are skipped.
            NumericUpDownCTCLDevL.Value = Channel_Data_Byte(LoopC + 0)
            NumericUpDownCTCLDevM.Value = Channel_Data_Byte(LoopC + 1)
            NumericUpDownCTCLDevH.Value = Channel_Data_Byte(LoopC + 2)

            NumericUpDownCTCMDevL.Value = Channel_Data_Byte(LoopC + 6)
            NumericUpDownCTCMDevM.Value = Channel_Data_Byte(LoopC + 7)
            NumericUpDownCTCMDevH.Value = Channel_Data_Byte(LoopC + 8)

            NumericUpDownCTCHDevL.Value = Channel_Data_Byte(LoopC + 12)
            NumericUpDownCTCHDevM.Value = Channel_Data_Byte(LoopC + 13)
            NumericUpDownCTCHDevH.Value = Channel_Data_Byte(LoopC + 14)
            ' Byte 335 is set to zero in the shared buffer, so this display pass also changes the
            ' data.
            Channel_Data_Byte(LoopC + 15) = 0

            LoopC = 2 * 168
            ' Only bytes +3 to +5 of the block at 336 (2 * 168) are shown.
            NumericUpDownDCSDevL.Value = Channel_Data_Byte(LoopC + 3)
            NumericUpDownDCSDevM.Value = Channel_Data_Byte(LoopC + 4)
            NumericUpDownDCSDevH.Value = Channel_Data_Byte(LoopC + 5)


            'LNA 增益
            LoopC = 2 * 176
            NumericUpDownLNAL.Value = Channel_Data_Byte(LoopC + 0)
            NumericUpDownLNAM.Value = Channel_Data_Byte(LoopC + 1)
            NumericUpDownLNAH.Value = Channel_Data_Byte(LoopC + 2)

            '敏感度设置
            LoopC = 2 * 296

            '显示
            LoopC = 2 * 304
            '音频信号分频设置
            '-----------------------------------------------------------------------------
            LoopC = 2 * 308 + 1
            LoopC = 2 * 310

            'SI4732设置
            LoopC = 2 * 312

            ' Offset 624 (2 * 312) feeds NumericUpDown晶体偏差; the 0 * 2 term keeps the address at
            ' the start of the block.
            NumericUpDown晶体偏差.Value = Channel_Data_Byte(LoopC + 0 * 2)

            '-----------------------------------------------------------------------------
            'TOT 看门狗
            LoopC = 2 * 40
            '-----------------------------------------------------------------------------

            LoopC = 2 * 320

            '宽带噪声检测
            LoopC = 2 * 432
            ' Bytes 897 and 898 (2 * 432 + 33 and + 34) form a big-endian 16-bit word. Its top 9
            ' bits go to TextBox宽带噪声开启阀值 and its low 7 bits to TextBox宽带关闭阀值, so 0x12 0x85 gives
            ' 0x1285, which splits into 37 and 5.
            LoopB = Channel_Data_Byte(LoopC + 1 + 32)
            LoopB = (LoopB << 8) Or Channel_Data_Byte(LoopC + 2 + 32)
            TextBox宽带噪声开启阀值.Text = (LoopB >> 7)
            TextBox宽带关闭阀值.Text = (LoopB And &H7F)

            '窄带噪声检测
            LoopC = 2 * 472
            ' The same split applies to bytes 977 and 978 (2 * 472 + 33 and + 34).
            LoopB = Channel_Data_Byte(LoopC + 1 + 32)
            LoopB = (LoopB << 8) Or Channel_Data_Byte(LoopC + 2 + 32)
            TextBox窄带开启阀值.Text = (LoopB >> 7)
            TextBox窄带关闭阀值.Text = (LoopB And &H7F)

            '自动静噪
            LoopC = 512 * 2
            '-----------------------------------------------------------------------------
            '单一静噪等级
            LoopC = 528 * 2
            ' Only levels 1 and 9 are shown: open values come from 1057 and 1065, shut values from
            ' 1067 and 1075 (2 * 533 + 1 and + 9).
            NumericUpDownSQLOpen1.Value = Channel_Data_Byte(LoopC + 1)
            NumericUpDownSQLOpen9.Value = Channel_Data_Byte(LoopC + 9)
            LoopC = 533 * 2
            NumericUpDownSQLShut1.Value = Channel_Data_Byte(LoopC + 1)
            NumericUpDownSQLShut9.Value = Channel_Data_Byte(LoopC + 9)

            '音控信号开限
            LoopC = 544 * 2
            '音控信号关限
            LoopC = 560 * 2
            ' VOX levels 1 and 9 come from bytes 1120 and 1128 for opening, and from 1136 and 1144
            ' for shutting.
            NumericUpDownVOXOpen1.Value = Channel_Data_Byte(LoopC + 0)
            NumericUpDownVOXOpen9.Value = Channel_Data_Byte(LoopC + 8)

            LoopC = 568 * 2
            NumericUpDownVOXShut1.Value = Channel_Data_Byte(LoopC + 0)
            NumericUpDownVOXShut9.Value = Channel_Data_Byte(LoopC + 8)

            'PTT开启限
            LoopC = 576 * 2
            'PTT关闭限
            LoopC = 584 * 2
            'S表设置
            LoopC = 640 * 2
            'S表满刻度 残余电平
            LoopC = 768 * 2
            '发射打开信号检测及关闭信号设置
            LoopC = 896 * 2
            'Current_State
            LoopC = 920 * 2
            'header 二次握手
            LoopC = 920 * 2 + 1
            LoopC = 928 * 2
            '模式设定 
            LoopC = 960 * 2
            'DAA_CTRL0 VGA载波检测阈值
            LoopC = 1152 * 2
            'TSM_CTRL0 TSM控制寄存器 0
            LoopC = 1216 * 2
            'TGM_DSP_COEF 扫频增益GPIO
            LoopC = 1220 * 2
            'TGM_DSP_CONFIG 
            LoopC = 1224 * 2
            'TGM_CTRL0 
            LoopC = 1408 * 2
            'DTMF_CTR0
            LoopC = 1472 * 2
        End If
    End Sub
#End Region

End Class
