' Builds the radio's whole configuration image in the shared Channel_Data_Byte array from the
' form's controls, the channel grid DataGridView1 and fixed tables. Channel_Data_Write first sets
' every byte up to C_DataTABSum to &HFF. It then writes each section at its own fixed offset, so
' any byte that no section touches keeps &HFF. Text and numbers pass through helpers such as
' Channel_Freq_Write, CTCSS_DCS_Freq_Write, CHStatus_Write, GetASCIINum and GetDTMFNum. Each tone
' string goes through GetMusicTAB, whose output in the shared Temp_TAB is copied out before the
' next call overwrites it. Password_Write fills the three password bytes of the same array.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads controls and writes only shared state: Channel_Data_Byte and, through GetMusicTAB,
    ''' Temp_TAB. Most sections convert control text with CByte, CDbl or CType outside any Try, so
    ''' text that does not convert throws and stops the build part way through, with the sections
    ''' before it already rewritten.
    ''' </summary>
    Public Sub Channel_Data_Write()
        ' Both byte arrays are replaced by the arrays that Encoding.GetBytes returns, so their
        ' declared sizes do not limit text length; the copy loops below do.
        Dim Call_Name_Byte(5) As Byte
        Dim System_Name_3_Byte(15) As Byte
        ' i and j serve both as loop counters and as section base addresses below, and each
        ' section sets its base before using it.
        Dim j As Integer = 0
        Dim i As Integer = 0
        Dim k As Integer

        ' Tone strings that are only handed to GetMusicTAB; their format is read there, not in
        ' this method.
        Dim Musc_Open As String = "1|0"
        Dim Musc_Close As String = "6|0"
        Dim Musc_TX As String = "3|0"
        Dim Musc_RX As String = "5|0"
        Dim Musc_Call As String = "1|@"
        Dim Musc_Critical As String = "4-4-|0"
        Dim Musc_One_Two_Fail As String = "4556|0"
        Dim Musc_One_Two_Fail1 As String = "2312|0"
        Dim Musc_No As String = "1212|0"
        Dim Musc_Ok As String = "123|0"
        Dim Musc_End As String = "456|0"
        Dim Musc_1_7 As String = "33_2_|11_6,_|2_3_2_3_|5,-|6,6,_5,_|6,1|5_6_3_5_|2-|0"
        Dim Musc_1_7_1 As String = "3__6__1'__7__6__5__6_.5__6|5__6__5_2_3-|3__6__1'__7__6__5__6_.1'__6|5__6__7_1'_6-|0"
        Dim Musc_True_Scan As String = "1_2_|33_5_3_2_2_1_|2--1_2_|33_5_3_2_1_5,_|6,--6,_3_|22_1_6,5,_6,_|1---|0"
        Dim Channel_Num As Integer = 0

        '-----------配置镜像设置---------------
        For Channel_Num = 0 To C_DataTABSum Step 1
            ' The loop runs to C_DataTABSum inclusive, so the array needs at least C_DataTABSum +
            ' 1 elements.
            Channel_Data_Byte(Channel_Num) = &HFF
        Next

        '-----------基本设置---------------

        Channel_Freq_Write(C_FRAddress, TextBox接收频率.Text)                          '接收中心频率
        ' The base settings use the same layout as a channel record, in the 16 bytes at C_FRAddress
        ' just before record 0 at C_CHAddress. Frequencies sit at +0 and +4, tones at +8 and +10,
        ' flags at +12 and +13.
        Channel_Freq_Write(C_FRAddress + 4, TextBox发射频率.Text)                          '发射中心频率

        CTCSS_DCS_Freq_Write(C_FRAddress + 8, ComboBox亚音频解码.Text)                    '亚音频解码
        CTCSS_DCS_Freq_Write(C_FRAddress + 10, ComboBox亚音频编码.Text)                    '亚音频编码

        ' The seven fields are added, not Or-ed, so they only stay apart when each index fits its
        ' bits: busy lockout 0 to 3, and the others 0 or 1. Example: busy 1, wide 1, companding 0,
        ' scan 1, power 1 gives 1 + 4 + 16 + 32 = 53 (&H35). A SelectedIndex of -1 makes CByte or
        ' the narrowing back to Byte throw an OverflowException.
        Channel_Data_Byte(C_FRAddress + 12) = CByte(ComboBox繁忙禁发.SelectedIndex)                '繁忙禁发
        Channel_Data_Byte(C_FRAddress + 12) += ComboBox宽窄带.SelectedIndex << 2           '带宽
        Channel_Data_Byte(C_FRAddress + 12) += ComboBoxCompanding.SelectedIndex << 3           '压扩
        Channel_Data_Byte(C_FRAddress + 12) += ComboBox扫描添加.SelectedIndex << 4          '扫描添加
        Channel_Data_Byte(C_FRAddress + 12) += ComboBox发射功率.SelectedIndex << 5         '发射功率

        Channel_Data_Byte(C_FRAddress + 12) += ComboBoxSCR.SelectedIndex << 6               '扰频
        Channel_Data_Byte(C_FRAddress + 12) += ComboBoxDTMF.SelectedIndex << 7             'DTMF
        ' Byte C_FRAddress + 13 holds offset direction in bits 3-4, inversion in bit 5 and whisper
        ' in bit 6. Bits 0-2 and 7 stay 0.
        Channel_Data_Byte(C_FRAddress + 13) = ComboBox倒频.SelectedIndex << 5             '信号倒置
        ' Example: inversion 1, whisper 0 and offset direction 2 give 32 + 0 + 16 = 48 (&H30). The
        ' direction index may be 0 to 3, because larger indices run into bit 5.
        Channel_Data_Byte(C_FRAddress + 13) += ComboBox耳语.SelectedIndex << 6  '耳语
        Channel_Data_Byte(C_FRAddress + 13) += ComboBox差频方向.SelectedIndex << 3
        ' The offset value goes to its own address, C_OFFSETAddress, not into the 16-byte base
        ' record.
        SFT_Freq_Write(C_OFFSETAddress, TextBox差频值.Text)                           '差频值设置

        '-----------信道设置---------------
        For Channel_Num = 0 To (CHSUM - 1) Step 1

            ' Record n is 16 bytes at C_CHAddress + n*16, and its name is 8 bytes at C_CHNameAddress
            ' + n*8. With CHSUM = 199 the records end at 6576 and the names at 8184, inside the 8201
            ' bytes filled at the start. CHSUM is also stored in one byte at &H751.
            F_None = False

            ' A channel counts as empty only when both frequency cells are empty. A row with just
            ' one frequency is still written as a full record.
            If "" = DataGridView1.Item("Column接收频率", Channel_Num).Value Then
                If "" = DataGridView1.Item("Column发射频率", Channel_Num).Value Then
                    F_None = True
                End If
            End If

            If F_None Then
                ' An empty channel's 16 bytes are set back to &HFF, and its name bytes are not
                ' written in this branch, so they keep &HFF from the initial fill.
                For j = 0 To 15 Step 1
                    Channel_Data_Byte(Channel_Num * 16 + j) = &HFF
                Next

                ' An empty channel is cleared from both status tables, C_CHSaveTabAddress and
                ' C_CHScanAddTabAddress.
                CHStatus_Write(Channel_Num, "删除", C_CHSaveTabAddress)
                CHStatus_Write(Channel_Num, "删除", C_CHScanAddTabAddress)
            Else
                '-----------写基本信道设置---------------
                Channel_Freq_Write(Channel_Num * 16 + C_CHAddress + 0, DataGridView1.Item("Column接收频率", Channel_Num).Value)                          '接收中心频率
                Channel_Freq_Write(Channel_Num * 16 + C_CHAddress + 4, DataGridView1.Item("Column发射频率", Channel_Num).Value)                          '发射中心频率

                CTCSS_DCS_Freq_Write(Channel_Num * 16 + C_CHAddress + 8, DataGridView1.Item("Column亚音频解码", Channel_Num).Value)                    '亚音频解码
                CTCSS_DCS_Freq_Write(Channel_Num * 16 + C_CHAddress + 10, DataGridView1.Item("Column亚音频编码", Channel_Num).Value)                    '亚音频编码

                ' Same bit layout as byte C_FRAddress + 12 above. Each cell must hold one of its
                ' column's items, because Items.IndexOf gives -1 otherwise.
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 12) = Column繁忙禁发.Items.IndexOf(DataGridView1.Item("Column繁忙禁发", Channel_Num).Value)                '繁忙禁发
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 12) += Column宽窄带.Items.IndexOf(DataGridView1.Item("Column宽窄带", Channel_Num).Value) << 2           '带宽
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 12) += Column压扩.Items.IndexOf(DataGridView1.Item("Column压扩", Channel_Num).Value) << 3           '压扩
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 12) += Column扫描添加.Items.IndexOf(DataGridView1.Item("Column扫描添加", Channel_Num).Value) << 4          '扫描添加
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 12) += Column发射功率.Items.IndexOf(DataGridView1.Item("Column发射功率", Channel_Num).Value) << 5         '发射功率

                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 12) += Column扰频.Items.IndexOf(DataGridView1.Item("Column扰频", Channel_Num).Value) << 6               '扰频
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 12) += ColumnDTMF.Items.IndexOf(DataGridView1.Item("ColumnDTMF", Channel_Num).Value) << 7             'DTMF
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 13) = Column倒频.Items.IndexOf(DataGridView1.Item("Column倒频", Channel_Num).Value) << 5             '信号倒置
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 13) += Column耳语.Items.IndexOf(DataGridView1.Item("Column耳语", Channel_Num).Value) << 6  '耳语
                ' Unlike the other fields, the offset direction does not come from its own column.
                ' Get_SFT_Flag derives it from the receive and transmit cells, and the result is
                ' shifted into bits 3-4.
                Channel_Data_Byte(Channel_Num * 16 + C_CHAddress + 13) += Get_SFT_Flag(DataGridView1.Item("Column接收频率", Channel_Num).Value, DataGridView1.Item("Column发射频率", Channel_Num).Value) << 3 '差频方向

                '信道名称
                Try
                    ' Any character that Encoding.Default cannot hold in one byte takes more than
                    ' one, so the 8-slot limit below counts bytes, not characters. A cell whose
                    ' Value is Nothing makes ToString throw, and the Catch turns that into i = -1,
                    ' which gives an all-&HFF name.
                    Call_Name_Byte = System.Text.Encoding.Default.GetBytes(DataGridView1.Item("Column信道别名", Channel_Num).Value.ToString)    '获取呼号、并查看长度、以便自动填充
                    i = UBound(Call_Name_Byte)
                Catch ex As Exception
                    i = -1
                End Try


                ' i is the last byte index of the name. Example: alias "CH1" gives i = 2, so slots
                ' 0-2 get GetASCIINum of 'C', 'H' and '1', and slots 3-7 get &HFF. Bytes past the
                ' eighth are dropped.
                For j = 0 To 7 Step 1
                    If j > i Then
                        Channel_Data_Byte(Channel_Num * 8 + j + C_CHNameAddress) = &HFF
                    Else

                        Channel_Data_Byte(Channel_Num * 8 + j + C_CHNameAddress) = GetASCIINum(Call_Name_Byte(j))
                    End If
                Next

                ' A non-zero scan choice adds the channel to the scan table at C_CHScanAddTabAddress.
                ' Every non-empty channel is marked in C_CHSaveTabAddress.
                If Column扫描添加.Items.IndexOf(DataGridView1.Item("Column扫描添加", Channel_Num).Value) <> 0 Then  '添加到扫描列表
                    CHStatus_Write(Channel_Num, "添加", C_CHScanAddTabAddress)
                Else
                    CHStatus_Write(Channel_Num, "删除", C_CHScanAddTabAddress)
                End If
                CHStatus_Write(Channel_Num, "添加", C_CHSaveTabAddress)

            End If

        Next

        '-----------系统设置---------------
        i = &HCD0
        ' System block, 16 bytes from &HCD0 to &HCDF. Single-field bytes take the combo's
        ' SelectedIndex directly, so the order of each combo's items is the value stored.
        Channel_Data_Byte(i) = CByte(ComboBox自动关机.SelectedIndex)                '自动关机
        Channel_Data_Byte(i + 1) = CByte(ComboBox静噪等级.SelectedIndex)                '静噪级别
        Channel_Data_Byte(i + 2) = CByte(ComboBox声控增益.SelectedIndex)           '声控增益
        Channel_Data_Byte(i + 3) = CByte(ComboBox超时禁发.SelectedIndex)             '超时禁发

        ' SelectedIndex -1, meaning no item selected, makes CByte throw an OverflowException.
        Channel_Data_Byte(i + 4) = CByte(ComboBox声控延时.SelectedIndex)             '声控延时
        Channel_Data_Byte(i + 5) = CByte(ComboBox优先信道.SelectedIndex)         '优先信道
        ' Byte &HCD6 holds tail elimination in bits 0-1, the PTT ID mode from bit 2, side tone at
        ' bit 4, middle power at bit 6 and engineering mode at bit 7. Bit 5 stays clear. The PTT
        ' ID index must be 0 to 3 to stay out of bit 4.
        Channel_Data_Byte(i + 6) = CByte(ComboBox消除尾音.SelectedIndex) '消除尾音
        Channel_Data_Byte(i + 6) += ComboBoxPTTID发射.SelectedIndex << 2  'PTTID发射
        Channel_Data_Byte(i + 6) += Get_Flag(CheckBox侧音.Checked) << &H4
        Channel_Data_Byte(i + 6) += Get_Flag(CheckBox中功率.Checked) << &H6
        Channel_Data_Byte(i + 6) += Get_Flag(CheckBoxDebugMode.Checked) << &H7  '工程模式

        ' Byte &HCD7 holds key beep at bit 0, power save at bit 1 and the emergency call choice
        ' from bit 6, with bits 2-5 clear. An emergency index above 3 overflows the byte.
        Channel_Data_Byte(i + 7) = Get_Flag(CheckBox按键音.Checked)
        Channel_Data_Byte(i + 7) += Get_Flag(CheckBox省电.Checked) << 1
        Channel_Data_Byte(i + 7) += ComboBox紧急呼叫开关.SelectedIndex << 6
        ' Byte &HCD8 holds scan mode in bits 0-1, radio auto switch at bit 2 and the keypad lock
        ' choice at bit 3, then the alias display, PTT ID display, key lock and spread flags at
        ' bits 4 to 7. The keypad lock index must be 0 or 1, since 2 would land on the alias bit.
        Channel_Data_Byte(i + 8) = CByte(ComboBox扫描模式.SelectedIndex)                '扫描模式
        Channel_Data_Byte(i + 8) += Get_Flag(CheckBox收音机自动切换.Checked) << 2
        Channel_Data_Byte(i + 8) += ComboBox键盘锁.SelectedIndex << 3
        Channel_Data_Byte(i + 8) += Get_Flag(CheckBox显示信道别名.Checked) << 4
        Channel_Data_Byte(i + 8) += Get_Flag(CheckBox显示PTTID.Checked) << 5
        Channel_Data_Byte(i + 8) += Get_Flag(CheckBox键锁定.Checked) << 6
        Channel_Data_Byte(i + 8) += Get_Flag(CheckBox扩频.Checked) << 7

        ' Byte &HCD9 holds backlight in bits 0-1 and the work mode from bit 2, where indices up to
        ' 31 stay below bit 7, which holds radio enable.
        Channel_Data_Byte(i + 9) = CByte(ComboBox背光灯.SelectedIndex)
        Channel_Data_Byte(i + 9) += ComboBox工作模式.SelectedIndex << 2
        Channel_Data_Byte(i + 9) += Get_Flag(CheckBox启用收音机.Checked) << 7                '启用收音机
        Channel_Data_Byte(i + 10) = CByte(ComboBoxCall铃.SelectedIndex)
        Channel_Data_Byte(i + 11) = CByte(ComboBox发射结束音.SelectedIndex)
        Channel_Data_Byte(i + 12) = CByte(ComboBox紧急信道.SelectedIndex)
        Channel_Data_Byte(i + 13) = CByte(ComboBox步进频率.SelectedIndex)
        ' Byte &HCDE is written as 0 rather than left at &HFF.
        Channel_Data_Byte(i + 14) = 0
        Channel_Data_Byte(i + 15) = CByte(ComboBox背光灯模式.SelectedIndex)


        '-----------DTMF设置---------------
        i = &HCC3
        ' DTMF timings sit at &HCC3-&HCC7, just below the system block. The combo text is divided
        ' by 10, and CByte rounds halves to even: "100" gives 10, "55" gives 6 (from 5.5) and "45"
        ' gives 4 (from 4.5). Text above 2550 overflows a byte, and non-numeric text throws.
        Channel_Data_Byte(i) = CByte(CDbl(ComboBox预载波时间.Text) / 10)                               '预载波时间
        Channel_Data_Byte(i + 1) = CByte(CDbl(ComboBox首位DTMF码延时.Text) / 10)                               '首位DTMF码延时
        Channel_Data_Byte(i + 2) = CByte(CDbl(ComboBox特殊码延时.Text) / 10)                               '特殊码时间
        Channel_Data_Byte(i + 3) = CByte(CDbl(ComboBox数码间隔时间.Text) / 10)                                  '数码间隔时间
        Channel_Data_Byte(i + 4) = CByte(CDbl(ComboBox数码延时时间.Text) / 10)                                 '数码时间

        '-----------开机画面第二排---------------
        i = &HC20
        ' Six bytes at &HC20. Shorter text is padded with &H2B, while empty text leaves all six at
        ' &HFF. For example, "AB" gives the mapped 'A' and 'B' followed by four &H2B. Text past
        ' six bytes is cut.
        Call_Name_Byte = System.Text.Encoding.Default.GetBytes(TextBox开机显示2.Text)
        For j = 0 To 5 Step 1
            If j > UBound(Call_Name_Byte) Then
                If (j <> 0) Then
                    Channel_Data_Byte(j + i) = &H2B  '+
                Else
                    Channel_Data_Byte(j + i) = &HFF
                End If

                ' For empty text UBound is -1, so every j takes the padding path, and this check
                ' turns each &H2B back into &HFF.
                If Call_Name_Byte.Length = 0 Then        '字符串为空
                    Channel_Data_Byte(j + i) = &HFF
                End If
            Else
                Channel_Data_Byte(j + i) = GetASCIINum(Call_Name_Byte(j))
            End If

        Next
        '-----------开机画面第一排---------------
        i = &HC28
        ' First line, six bytes at &HC28, padded exactly like the second line. Bytes &HC26-&HC27
        ' and &HC2E-&HC2F are not written and keep &HFF.
        Call_Name_Byte = System.Text.Encoding.Default.GetBytes(TextBox开机显示1.Text)
        For j = 0 To 5 Step 1
            If j > UBound(Call_Name_Byte) Then
                If (j <> 0) Then
                    Channel_Data_Byte(j + i) = &H2B  '+
                Else
                    Channel_Data_Byte(j + i) = &HFF
                End If
                If Call_Name_Byte.Length = 0 Then
                    Channel_Data_Byte(j + i) = &HFF
                End If
            Else
                Channel_Data_Byte(j + i) = GetASCIINum(Call_Name_Byte(j))
            End If

        Next

        '-----------DTMF呼号设置---------------
        i = &HC50
        ' Sixteen bytes at &HC50. Each byte goes through GetDTMFNum rather than GetASCIINum,
        ' unused slots get &HFF, and characters past the sixteenth are dropped.
        Call_Name_Byte = System.Text.Encoding.Default.GetBytes(TextBoxPTTID.Text)
        For j = 0 To 15 Step 1
            If j > UBound(Call_Name_Byte) Then
                Channel_Data_Byte(j + i) = &HFF
            Else
                Channel_Data_Byte(j + i) = GetDTMFNum(Call_Name_Byte(j))
            End If
        Next

        '-----------电子串号---------------
        i = &H28
        ' Eight bytes at &H28, copied raw with no character mapping, with &HFF padding short text.
        System_Name_3_Byte = System.Text.Encoding.Default.GetBytes(TextBox电子串号.Text)
        For j = 0 To 7 Step 1
            If j > UBound(System_Name_3_Byte) Then
                Channel_Data_Byte(j + i) = &HFF
            Else
                Channel_Data_Byte(j + i) = System_Name_3_Byte(j)
            End If
        Next

        '-----------机器型号---------------
        i = &H10
        Dim btsn() As Byte
        ' The fixed model string is copied as its UTF-8 bytes with no padding, seven bytes from
        ' &H10 to &H16. Byte &H17 onward keeps the fill value.
        btsn = System.Text.Encoding.UTF8.GetBytes("SMP-328")
        For j = 0 To UBound(btsn) Step 1
            Channel_Data_Byte(i + j) = btsn(j)
        Next



        '-----------最大最小设置---------------
        '-----------最大频率---------------
        i = &H80
        ' Maximum frequency goes at &H80 and minimum at &H84, four bytes apart.
        Channel_Freq_Write(i, TextBox最大频率范围.Text)
        '-----------最小频率---------------

        Channel_Freq_Write(i + 4, TextBox最小频率范围.Text)

        '-----------宽窄带设置---------------
        i = &H90
        j = i
        ' The block at &H90 mixes control values with fixed bytes at +5, +9, +10 and +11. Byte +15
        ' is not written and keeps &HFF.
        Channel_Data_Byte(j) = Convert.ToByte(NumericUpDownSI_CTRL0.Value)
        Channel_Data_Byte(j + 1) = Convert.ToByte(NumericUpDownSI_CTRL1.Value)
        ' AAF gain goes in the low bits, bit 3 is always set, and VOC control starts at bit 5.
        ' AAF_G 3 with VOC_CTRL 2 gives 3 Or 8 Or 64 = 75 (&H4B). The Long result must fit 0-255,
        ' or the implicit conversion to Byte throws.
        Channel_Data_Byte(j + 2) = Convert.ToInt64(NumericUpDownAAF_G.Value) Or &H8 Or Convert.ToInt64(NumericUpDownVOC_CTRL.Value << 5)
        ' COMP_T fills the high nibble, with &H6 Or-ed below it. COMP_T 5 gives 80 Or 6 = 86
        ' (&H56).
        Channel_Data_Byte(j + 3) = Convert.ToInt64(NumericUpDownCOMP_T.Value << 4) Or &H6
        Channel_Data_Byte(j + 4) = Convert.ToByte(NumericUpDownCOMP_CTRL.Value)
        Channel_Data_Byte(j + 5) = &HC0

        Channel_Data_Byte(j + 6) = Convert.ToByte(NumericUpDownFNG_TX.Value)
        ' TX gain is shifted up one bit, so only values 0 to 127 fit a byte.
        Channel_Data_Byte(j + 7) = Convert.ToInt64(NumericUpDownTX_G.Value << 1)
        Channel_Data_Byte(j + 8) = Convert.ToByte(NumericUpDownFNG_RX.Value)
        Channel_Data_Byte(j + 9) = &H0
        Channel_Data_Byte(j + 10) = &H0
        Channel_Data_Byte(j + 11) = &H20
        ' Wide and narrow amplitudes go in bits 6-7, so only 0 to 3 fit. A value of 4 shifts to
        ' 256, and Convert.ToByte throws.
        Channel_Data_Byte(j + 12) = Convert.ToByte(NumericUpDown宽带幅度.Value << 6)
        Channel_Data_Byte(j + 13) = Convert.ToByte(NumericUpDown窄带幅度.Value << 6)

        Channel_Data_Byte(j + 14) = Convert.ToByte(NumericUpDown_Whish_G.Value)

        '-----------内部整定参数---------------

        i = &HA0

        '参考晶体
        Dim ToALL As UInt32
        Try
            ' The reference crystal text is in MHz, so "19.2" gives 19200000. Text that does not
            ' parse, or a result outside the UInt32 range, throws inside the Try and falls back to
            ' 19200000.
            ToALL = CDbl(TextBox参考晶体.Text) * 1000000
        Catch ex As Exception
            ToALL = 19200000

        End Try

        '宽带步进

        Dim btys() As Byte

        ' \ binds tighter than <<, which binds tighter than Or, so this is ((ToALL \ 5000) << 1)
        ' Or &H10001. For 19200000 that is 3840, shifted to 7680 (&H1E00) and Or-ed to &H11E01.
        Dim to5k As UInt32 = ToALL \ 5000 << 1 Or &H10001

        ' On a little-endian machine BitConverter puts the lowest byte first. Bytes &HA0-&HA2
        ' therefore get the low 24 bits, highest byte first: &H01, &H1E, &H01 in the 19.2 MHz
        ' case.
        btys = BitConverter.GetBytes(to5k)
        Channel_Data_Byte(i + 0) = btys(2)
        Channel_Data_Byte(i + 1) = btys(1)
        Channel_Data_Byte(i + 2) = btys(0)

        '窄带步进
        Dim to6p25k As UInt32 = ToALL \ 6250 << 1 Or &H10001

        ' The 6250 step uses the same layout at &HA3-&HA5: 19200000 \ 6250 = 3072, shifted to 6144
        ' (&H1800), Or-ed to &H11801 and written &H01, &H18, &H01.
        btys = BitConverter.GetBytes(to6p25k)
        Channel_Data_Byte(i + 3) = btys(2)
        Channel_Data_Byte(i + 4) = btys(1)
        Channel_Data_Byte(i + 5) = btys(0)

        ' Byte &HA6 starts at 0, so only the two checked options set bits: the high local
        ' oscillator adds Bit0 and DCS decode inversion adds Bit1.
        Channel_Data_Byte(i + 6) = 0
        '高本震
        If CheckBox高本振.Checked Then
            Channel_Data_Byte(i + 6) += Bit0
        End If
        If CheckBoxDCS解码取反.Checked Then
            Channel_Data_Byte(i + 6) += Bit1
        End If

        ' The IF frequency goes in at &HA7, right after the flag byte.
        Channel_Freq_Write(i + 7, TextBox中频.Text) '中频

        '-----------密码设置---------------
        Password_Write(TextBox确认新密码.Text)


        '-----------电压设置---------------
        i = &HB0

        ' Battery thresholds sit at &HB0-&HB6, one byte each, taken straight from the numeric
        ' controls. Convert.ToByte throws for a value that rounds above 255.
        Channel_Data_Byte(i) = Convert.ToByte(NumericUpDown待机低电.Value)
        Channel_Data_Byte(i + 1) = Convert.ToByte(NumericUpDown待机1格.Value)
        Channel_Data_Byte(i + 2) = Convert.ToByte(NumericUpDown待机2格.Value)
        Channel_Data_Byte(i + 3) = Convert.ToByte(NumericUpDown发射低电.Value)  '发射低电
        Channel_Data_Byte(i + 4) = Convert.ToByte(NumericUpDown发射1格.Value)
        Channel_Data_Byte(i + 5) = Convert.ToByte(NumericUpDown发射2格.Value)
        Channel_Data_Byte(i + 6) = Convert.ToByte(NumericUpDown最高电压.Value)

        '-----------省电---------------
        i = &HBA

        ' The power-save bytes at &HBA-&HBC apply CByte to text, so the text must be a number that
        ' rounds into 0-255, or the conversion throws.
        Channel_Data_Byte(i) = CByte(TextBox省电关闭.Text)              '省电关闭
        Channel_Data_Byte(i + 1) = CByte(TextBox省电接收.Text)              '省电接收
        Channel_Data_Byte(i + 2) = CByte(TextBox进入省电.Text)              '进入省电

        '-----------各个频段无线电开机值---------------
        i = &H120
        ' Each value is split into two decimal-digit pairs stored as BCD: the pair is written
        ' after "&H", and assigning that string to a Byte parses it as hex. Text "1234" gives
        ' "&H12" = 18 and "&H34" = 52. Only whole numbers from 0 to 9999 work, because a fraction
        ' leaves "." in the second string and the conversion fails.
        Channel_Data_Byte(i + 0) = "&H" & (CType(TextBox低频率.Text, Long) \ 100)
        Channel_Data_Byte(i + 1) = "&H" & (CType(TextBox低频率.Text, Double) Mod 100)
        Channel_Data_Byte(i + 2) = "&H" & (CType(TextBox中频率.Text, Long) \ 100)
        Channel_Data_Byte(i + 3) = "&H" & (CType(TextBox中频率.Text, Double) Mod 100)
        Channel_Data_Byte(i + 4) = "&H" & (CType(TextBox高频率.Text, Long) \ 100)
        Channel_Data_Byte(i + 5) = "&H" & (CType(TextBox高频率.Text, Double) Mod 100)
        Channel_Data_Byte(i + 6) = "&H" & (CType(TextBoxCTC低频率.Text, Long) \ 100)
        Channel_Data_Byte(i + 7) = "&H" & (CType(TextBoxCTC低频率.Text, Double) Mod 100)
        Channel_Data_Byte(i + 8) = "&H" & (CType(TextBoxCTC中频率.Text, Long) \ 100)
        Channel_Data_Byte(i + 9) = "&H" & (CType(TextBoxCTC中频率.Text, Double) Mod 100)
        Channel_Data_Byte(i + 10) = "&H" & (CType(TextBoxCTC高频率.Text, Long) \ 100)
        Channel_Data_Byte(i + 11) = "&H" & (CType(TextBoxCTC高频率.Text, Double) Mod 100)
        ' Bytes &H12C-&H12F are cleared to 0.
        Channel_Data_Byte(i + 12) = &H0
        Channel_Data_Byte(i + 13) = &H0
        Channel_Data_Byte(i + 14) = &H0
        Channel_Data_Byte(i + 15) = &H0

        '-----------发射功率---------------
        i = &H130

        ' Power calibration at &H130 holds three values for each power level in the order L, H, M,
        ' then three FM deviation values, then fixed bytes at +12 to +15.
        Channel_Data_Byte(i + 0) = Convert.ToByte(NumericUpDownPowLDaoL.Value)
        Channel_Data_Byte(i + 1) = Convert.ToByte(NumericUpDownPowLDaoM.Value)
        Channel_Data_Byte(i + 2) = Convert.ToByte(NumericUpDownPowLDaoH.Value)
        Channel_Data_Byte(i + 3) = Convert.ToByte(NumericUpDownPowHDaoL.Value)
        Channel_Data_Byte(i + 4) = Convert.ToByte(NumericUpDownPowHDaoM.Value)
        Channel_Data_Byte(i + 5) = Convert.ToByte(NumericUpDownPowHDaoH.Value)
        Channel_Data_Byte(i + 6) = Convert.ToByte(NumericUpDownPowMDaoL.Value)
        Channel_Data_Byte(i + 7) = Convert.ToByte(NumericUpDownPowMDaoM.Value)
        Channel_Data_Byte(i + 8) = Convert.ToByte(NumericUpDownPowMDaoH.Value)
        Channel_Data_Byte(i + 9) = Convert.ToByte(NumericUpDownFMDevL.Value)
        Channel_Data_Byte(i + 10) = Convert.ToByte(NumericUpDownFMDevM.Value)
        Channel_Data_Byte(i + 11) = Convert.ToByte(NumericUpDownFMDevH.Value)

        Channel_Data_Byte(i + 12) = &H34
        Channel_Data_Byte(i + 13) = &H35
        Channel_Data_Byte(i + 14) = &H3A
        Channel_Data_Byte(i + 15) = &H0

        '-----------发射幅度---------------
        i = &H140

        ' CTCSS deviation at &H140 has three fixed bytes between the low and mid sets and three
        ' between the mid and high sets. Byte &H14F is 0.
        Channel_Data_Byte(i + 0) = Convert.ToByte(NumericUpDownCTCLDevL.Value)
        Channel_Data_Byte(i + 1) = Convert.ToByte(NumericUpDownCTCLDevM.Value)
        Channel_Data_Byte(i + 2) = Convert.ToByte(NumericUpDownCTCLDevH.Value)
        Channel_Data_Byte(i + 3) = &H1A
        Channel_Data_Byte(i + 4) = &H17
        Channel_Data_Byte(i + 5) = &H15
        Channel_Data_Byte(i + 6) = Convert.ToByte(NumericUpDownCTCMDevL.Value)
        Channel_Data_Byte(i + 7) = Convert.ToByte(NumericUpDownCTCMDevM.Value)
        Channel_Data_Byte(i + 8) = Convert.ToByte(NumericUpDownCTCMDevH.Value)

        Channel_Data_Byte(i + 9) = &H31
        Channel_Data_Byte(i + 10) = &H2C    '预留
        Channel_Data_Byte(i + 11) = &H21
        Channel_Data_Byte(i + 12) = Convert.ToByte(NumericUpDownCTCHDevL.Value)
        Channel_Data_Byte(i + 13) = Convert.ToByte(NumericUpDownCTCHDevM.Value)
        Channel_Data_Byte(i + 14) = Convert.ToByte(NumericUpDownCTCHDevH.Value)
        Channel_Data_Byte(i + 15) = 0

        i = &H150
        ' In the block at &H150, DCS deviation sits at +3 to +5 between fixed bytes, and +9 to +15
        ' are cleared.
        Channel_Data_Byte(i + 0) = &H38
        Channel_Data_Byte(i + 1) = &H3F         '预留
        Channel_Data_Byte(i + 2) = &H2A
        Channel_Data_Byte(i + 3) = Convert.ToByte(NumericUpDownDCSDevL.Value)
        Channel_Data_Byte(i + 4) = Convert.ToByte(NumericUpDownDCSDevM.Value)
        Channel_Data_Byte(i + 5) = Convert.ToByte(NumericUpDownDCSDevH.Value)
        Channel_Data_Byte(i + 6) = &H1A
        Channel_Data_Byte(i + 7) = &H17         '预留
        Channel_Data_Byte(i + 8) = &H15
        Channel_Data_Byte(i + 9) = 0
        Channel_Data_Byte(i + 10) = 0
        Channel_Data_Byte(i + 11) = 0
        Channel_Data_Byte(i + 12) = 0
        Channel_Data_Byte(i + 13) = 0
        Channel_Data_Byte(i + 14) = 0
        Channel_Data_Byte(i + 15) = 0

        '-----------内部参数---------------

        i = &H160

        ' LNA values go at &H160-&H162, and the rest of this 16-byte block is cleared to 0.
        Channel_Data_Byte(i + 0) = Convert.ToByte(NumericUpDownLNAL.Value)         '幅度
        Channel_Data_Byte(i + 1) = Convert.ToByte(NumericUpDownLNAM.Value)         '幅度
        Channel_Data_Byte(i + 2) = Convert.ToByte(NumericUpDownLNAH.Value)        '幅度

        Channel_Data_Byte(i + 3) = &H0        '幅度
        Channel_Data_Byte(i + 4) = &H0        '幅度
        Channel_Data_Byte(i + 5) = &H0        '幅度
        Channel_Data_Byte(i + 6) = &H0        '幅度
        Channel_Data_Byte(i + 7) = &H0      '预留
        Channel_Data_Byte(i + 8) = &H0         '宽带同期
        Channel_Data_Byte(i + 9) = &H0         '宽带同期
        Channel_Data_Byte(i + 10) = &H0        '窄带同期
        Channel_Data_Byte(i + 11) = &H0        '窄带同期
        Channel_Data_Byte(i + 12) = &H0
        Channel_Data_Byte(i + 13) = &H0
        Channel_Data_Byte(i + 14) = &H0
        Channel_Data_Byte(i + 15) = &H0

        '-----------参考晶体偏差和中频---------------
        i = &H250

        ' Fixed pattern for &H250-&H25F, written the same every time whatever the form holds.
        Channel_Data_Byte(i + 0) = &H0         '预留
        Channel_Data_Byte(i + 1) = &H5
        Channel_Data_Byte(i + 2) = &H0        '预留
        Channel_Data_Byte(i + 3) = &H2
        Channel_Data_Byte(i + 4) = 0
        Channel_Data_Byte(i + 5) = 0         '预留
        Channel_Data_Byte(i + 6) = &H12
        Channel_Data_Byte(i + 7) = &H3
        Channel_Data_Byte(i + 8) = &H0        '预留
        Channel_Data_Byte(i + 9) = &H4
        Channel_Data_Byte(i + 10) = &H0
        Channel_Data_Byte(i + 11) = &H0         '预留
        Channel_Data_Byte(i + 12) = &H0        '预留
        Channel_Data_Byte(i + 13) = &H3
        Channel_Data_Byte(i + 14) = &H1         '预留
        Channel_Data_Byte(i + 15) = &H4

        ' These assignments of i write nothing, so &H260-&H26F keep &HFF. Only the final base,
        ' &H270, is used, for the crystal deviation byte.
        i = &H260
        '-----------预留---------------
        i = &H269
        '-----------预留---------------
        i = &H26C
        '-----------预留---------------
        i = &H270
        '-----------晶体偏差---------------
        Channel_Data_Byte(i) = Convert.ToByte(NumericUpDown晶体偏差.Value)

        '-----------参数设置---------------

        i = &H280

        ' Register table: each row {address, 16-bit value, extra byte} becomes four bytes at &H280
        ' + row * 4, with the value's high byte first. Row {&H30, &H40A4, &H14} is written as
        ' &H30, &H40, &HA4, &H14. The 42 rows end at &H327. Columns 0 and 2 must fit a byte, or
        ' the assignment throws, and bits above 15 of column 1 are dropped.
        Dim ItemS(,) As Integer = {
                                        {&H30, &H1, &H14},
                                        {&H30, &H4, &H0},
                                        {4, 4048, 0},
                                        {10, &H78A0, 0},
                                        {&H13, &HA100, 0},
                                        {&H31, &H31, 0},
                                        {&H33, &H44A5, 0},
                                        {&H34, &H2B8E, 0},
                                        {&H41, &H60F, 0},
                                        {&H44, &HDFF, 0},
                                        {&H47, &H7F2F, 0},
                                        {&H4F, &H2C62, 0},
                                        {&H53, &H94, 0},
                                        {&H54, &H2A18, 0},
                                        {&H55, &H81, 0},
                                        {&H56, &HB22, 0},
                                        {&H57, &H1C00, 0},
                                        {&H58, &H800D, 0},
                                        {&H5A, &HEDB, 0},
                                        {&H63, &H3FFF, 0},
                                        {&H7F, &H1, 0},
                                        {&H5, &HC, 0},
                                        {&H6, &H20C, 0},
                                        {&H7, &H30C, 0},
                                        {&H8, &H324, 0},
                                        {&H9, &H1344, 0},
                                        {&HA, &H3F44, 0},
                                        {&HB, &H3F44, 0},
                                        {&HC, &H3F44, 0},
                                        {&HD, &H3F44, 0},
                                        {&HE, &H3F44, 0},
                                        {&HF, &H3F44, 0},
                                        {&H12, &HE0ED, 0},
                                        {&H13, &HF2FE, 0},
                                        {&H14, &HA16, 0},
                                        {&H15, &H2424, 0},
                                        {&H16, &H2424, 0},
                                        {&H17, &H2424, 0},
                                        {&H7F, &H0, 0},
                                        {&H30, &H40A4, &H14},
                                        {&H30, &H40A6, &H14},
                                        {&H30, &H4006, &H14}
                                        }
        ' UBound on a two-dimensional array gives the first dimension's bound. This therefore
        ' stores the row count, 42, at &H27F, just below the table, and it follows any added or
        ' removed rows.
        Channel_Data_Byte(&H27F) = (UBound(ItemS) + 1)
        For j = 0 To UBound(ItemS) Step 1
            Channel_Data_Byte(i + 0 + j * 4) = ItemS(j, 0)
            ' Example: &H40A4 >> 8 is &H40, and &H40A4 And &HFF is &HA4.
            Channel_Data_Byte(i + 1 + j * 4) = (ItemS(j, 1) >> &H8) And &HFF '高八位
            Channel_Data_Byte(i + 2 + j * 4) = (ItemS(j, 1) And &HFF)    '低八为
            Channel_Data_Byte(i + 3 + j * 4) = (ItemS(j, 2))
        Next


        '-----------接收滤波---------------
        i = &H360

        ' Receive filter table at &H360 in the same four-byte row format. Its 13 rows end at
        ' &H393, and its row count goes to &H27E.
        Dim ItemS2(,) As Integer = {
                                        {&H11, &H3D37, 0},
                                        {&H12, &H100, 0},
                                        {&H15, &H1F00, 0},
                                        {&H32, &H7564, 0},
                                        {&H34, &H2B8C, 0},
                                        {&H3A, &H44C3, 0},
                                        {&H3C, &H1930, 0},
                                        {&H3F, &H29D2, 0},
                                        {&H48, &H203F, 0},
                                        {&H60, &H101E, 0},
                                        {&H62, &H3767, 0},
                                        {&H65, &H248A, 0},
                                        {&H66, &HFFAE, 0}
                                        }
        Channel_Data_Byte(&H27E) = (UBound(ItemS2) + 1)
        ' Row 8 (address &H48) has its value replaced by the wide squelch thresholds: open from
        ' bit 7 up, close in bits 0-6. Open 20 with close 15 gives 2560 Or 15 = 2575 (&H0A0F). A
        ' close value of 128 or more overlaps the open bits, and bits above 15 are lost when the
        ' row is split.
        ItemS2(8, 1) = CLng(TextBox宽带噪声开启阀值.Text) << 7 Or CLng(TextBox宽带关闭阀值.Text)
        For j = 0 To UBound(ItemS2) Step 1
            Channel_Data_Byte(i + 0 + j * 4) = ItemS2(j, 0)
            Channel_Data_Byte(i + 1 + j * 4) = (ItemS2(j, 1) >> &H8) And &HFF '高八位
            Channel_Data_Byte(i + 2 + j * 4) = (ItemS2(j, 1) And &HFF)    '低八为
            Channel_Data_Byte(i + 3 + j * 4) = (ItemS2(j, 2))
        Next
        '-----------254---------------
        i = &H3B0
        ' Narrow table at &H3B0, 13 rows ending at &H3E3. It uses the same row format and the same
        ' row 8 replacement, here from the narrow threshold boxes.
        Dim ItemS3(,) As Integer = {
                                        {&H11, &H3D37, 0},
                                        {&H12, &H100, 0},
                                        {&H15, &H1100, 0},
                                        {&H32, &H4495, 0},
                                        {&H34, &H2B8C, 0},
                                        {&H3A, &H40C3, 0},
                                        {&H3C, &H407, 0},
                                        {&H3F, &H28D0, 0},
                                        {&H48, &H1A35, 0},
                                        {&H60, &H1BB7, 0},
                                        {&H62, &H1425, 0},
                                        {&H65, &H2494, 0},
                                        {&H66, &HEB2E, 0}
                                        }
        ItemS3(8, 1) = CLng(TextBox窄带开启阀值.Text) << 7 Or CLng(TextBox窄带关闭阀值.Text)
        For j = 0 To UBound(ItemS3) Step 1
            Channel_Data_Byte(i + 0 + j * 4) = ItemS3(j, 0)
            Channel_Data_Byte(i + 1 + j * 4) = (ItemS3(j, 1) >> &H8) And &HFF '高八位
            Channel_Data_Byte(i + 2 + j * 4) = (ItemS3(j, 1) And &HFF)    '低八为
            Channel_Data_Byte(i + 3 + j * 4) = (ItemS3(j, 2))
        Next
        '-----------按键自定义---------------
        i = &H400

        Dim j8 As Integer
        Dim btsKey() As Byte
        ' Key map of 20 bytes at &H400-&H413, one per key position, with entries 16 and 17 set to
        ' &HFF.
        ReDim btsKey(19)
        btsKey(0) = &H7
        btsKey(1) = &H8
        btsKey(2) = &H9
        btsKey(3) = C_Key_A
        btsKey(4) = &H4
        btsKey(5) = &H5
        btsKey(6) = &H6

        btsKey(7) = &H0
        btsKey(8) = &H1
        btsKey(9) = &H2
        btsKey(10) = &H3
        btsKey(11) = C_Key_B
        btsKey(12) = C_Key_FUN
        btsKey(13) = C_Key_UP
        btsKey(14) = C_Key_DOWN
        btsKey(15) = C_Key_MENU
        btsKey(16) = &HFF
        btsKey(17) = &HFF
        btsKey(18) = C_Key_MONI
        btsKey(19) = C_Key_LAMP

        For j = 0 To UBound(btsKey) Step 1
            Channel_Data_Byte(i + j) = btsKey(j)
        Next

        '-----------静噪等级表---------------

        i = &H420

        ' Squelch open levels 1-9 go to &H421-&H429, leaving &H420 alone, on a straight line:
        ' value1 + (value9 - value1) * k / 8. Both branches compute the same line. Convert.ToByte
        ' rounds the Decimal half to even, so level 1 = 10 and level 9 = 14 give 10, 10, 11, 12,
        ' 12, 12, 13, 14, 14.
        If NumericUpDownSQLOpen1.Value > NumericUpDownSQLOpen9.Value Then
            For k = 0 To 8 Step 1
                Channel_Data_Byte(i + k + 1) = Convert.ToByte(NumericUpDownSQLOpen1.Value - (NumericUpDownSQLOpen1.Value - NumericUpDownSQLOpen9.Value) * k / 8)
            Next
        Else
            For k = 0 To 8 Step 1
                Channel_Data_Byte(i + k + 1) = Convert.ToByte(((NumericUpDownSQLOpen9.Value - NumericUpDownSQLOpen1.Value) * k / 8) + (NumericUpDownSQLOpen1.Value))
            Next
        End If

        i = &H42A
        ' Squelch close levels use the same line and land at &H42B-&H433, since i is &H42A and
        ' each index is k + 1.
        If NumericUpDownSQLShut1.Value > NumericUpDownSQLShut9.Value Then
            For k = 0 To 8 Step 1
                Channel_Data_Byte(i + k + 1) = Convert.ToByte(NumericUpDownSQLShut1.Value - (NumericUpDownSQLShut1.Value - NumericUpDownSQLShut9.Value) * k / 8)
            Next
        Else
            For k = 0 To 8 Step 1
                Channel_Data_Byte(i + k + 1) = Convert.ToByte(((NumericUpDownSQLShut9.Value - NumericUpDownSQLShut1.Value) * k / 8) + (NumericUpDownSQLShut1.Value))
            Next
        End If

        '按键快捷表

        i = &H440

        Dim KeysL() As Integer

        ' Shortcut table of 19 bytes at &H440-&H452. Each Integer constant is narrowed to Byte as
        ' it is stored, so it must fit 0-255.
        ReDim KeysL(18)
        KeysL(0) = C_SHORTCUT_FM
        KeysL(1) = C_SQL
        KeysL(2) = C_SHORTCUT_MEM
        KeysL(3) = C_MODE
        KeysL(4) = C_POW
        KeysL(5) = C_VOX
        KeysL(6) = C_C
        KeysL(7) = C_R
        KeysL(8) = C_T
        KeysL(9) = C_SHORTCUT_SCAN
        KeysL(10) = C_SHORTCUT_LOCK
        KeysL(11) = C_SHORTCUT_R
        KeysL(12) = C_SHORTCUT_DIS
        KeysL(13) = C_SHORTCUT_DIS
        KeysL(14) = C_SHORTCUT_DIS
        KeysL(15) = C_SHORTCUT_SAVECH
        KeysL(16) = C_SHORTCUT_DIS
        KeysL(17) = C_SHORTCUT_DIS
        KeysL(18) = C_SHORTCUT_DIS

        For j = 0 To UBound(KeysL) Step 1
            Channel_Data_Byte(i + j) = KeysL(j)
        Next

        '-----------VOX等级表---------------

        i = &H460

        ' VOX open levels go at &H460-&H468 and close levels at &H470-&H478. There is no + 1 here,
        ' so level 1 sits at the block start. Interpolation and rounding match the squelch tables.
        If NumericUpDownVOXOpen1.Value > NumericUpDownVOXOpen9.Value Then
            For k = 0 To 8 Step 1
                Channel_Data_Byte(i + k) = Convert.ToByte(NumericUpDownVOXOpen1.Value - ((NumericUpDownVOXOpen1.Value - NumericUpDownVOXOpen9.Value) * k / 8))
            Next
        Else
            For k = 0 To 8 Step 1
                Channel_Data_Byte(i + k) = Convert.ToByte((NumericUpDownVOXOpen9.Value - NumericUpDownVOXOpen1.Value) * k / 8 + (NumericUpDownVOXOpen1.Value))
            Next
        End If

        i = &H470
        If NumericUpDownVOXShut1.Value > NumericUpDownVOXShut9.Value Then
            For k = 0 To 8 Step 1
                Channel_Data_Byte(i + k) = Convert.ToByte(NumericUpDownVOXShut1.Value - ((NumericUpDownVOXShut1.Value - NumericUpDownVOXShut9.Value) * k / 8))
            Next
        Else
            For k = 0 To 8 Step 1
                Channel_Data_Byte(i + k) = Convert.ToByte(((NumericUpDownVOXShut9.Value - NumericUpDownVOXShut1.Value) * k / 8) + (NumericUpDownVOXShut1.Value))
            Next
        End If


        '-----------发射参数---------------
        i = &H480
        ' Wide transmit values go at &H480-&H486 and narrow ones at &H490-&H496, each converted
        ' from text by CByte.
        Channel_Data_Byte(i) = CByte(TextBox宽频偏.Text)           '宽频偏
        Channel_Data_Byte(i + 1) = CByte(TextBox宽CTC频偏.Text)           '宽CTC频偏
        Channel_Data_Byte(i + 2) = CByte(TextBox宽DCS频偏.Text)           '宽DCS频偏
        Channel_Data_Byte(i + 3) = CByte(TextBox宽DTMF幅度.Text)           '宽DTMF幅度
        Channel_Data_Byte(i + 4) = CByte(TextBox宽1750幅度.Text)           '宽1750幅度
        Channel_Data_Byte(i + 5) = CByte(TextBox宽4095MHZ频偏.Text)           '宽4095MHZ频偏
        Channel_Data_Byte(i + 6) = CByte(TextBox宽4550MHZ频偏.Text)           '宽4550MHZ频偏

        i = &H490
        Channel_Data_Byte(i) = CByte(TextBox窄频偏.Text)           '窄频偏
        Channel_Data_Byte(i + 1) = CByte(TextBox窄CTC频偏.Text)           '窄CTC频偏
        Channel_Data_Byte(i + 2) = CByte(TextBox窄DCS频偏.Text)           '窄DCS频偏
        Channel_Data_Byte(i + 3) = CByte(TextBox窄DTMF幅度.Text)           '窄DTMF幅度
        Channel_Data_Byte(i + 4) = CByte(TextBox窄1750幅度.Text)           '窄1750幅度
        Channel_Data_Byte(i + 5) = CByte(TextBox窄4095MHZ频偏.Text)           '窄4095MHZ频偏
        Channel_Data_Byte(i + 6) = CByte(TextBox窄4550MHZ频偏.Text)           '窄4550MHZ频偏

        '-----------38码---------------
        i = &H500
        j = i

        ' Each string must be exactly 8 characters, because the inner loop reads indices 0-7 and a
        ' shorter string throws. The 26 entries give 208 bytes, &H500-&H5CF, with each character
        ' mapped by GetASCIIIndex.
        Dim CTCSS_Disp_TAB() As String = {
                                      " 630 670",
                                      " 693 719",
                                      " 744 770",
                                      " 797 825",
                                      " 854 885",
                                      " 915 948",
                                      " 9741000",
                                      "10351072",
                                      "11091148",
                                      "11881230",
                                      "12731318",
                                      "13651413",
                                      "14621514",
                                      "15671598",
                                      "16221655",
                                      "16791713",
                                      "17381773",
                                      "17991835",
                                      "18621899",
                                      "19281966",
                                      "19952035",
                                      "20652107",
                                      "21812257",
                                      "22912336",
                                      "24182503",
                                      "2541    "}
        For k = 0 To UBound(CTCSS_Disp_TAB)
            For l As Integer = 0 To 7 Step 1
                Channel_Data_Byte(j + (k * 8) + l) = GetASCIIIndex(CTCSS_Disp_TAB(k)(l))
            Next
        Next

        '-----------40码---------------
        i = &H600
        j = i
        ' 36 eight-character strings fill &H600-&H71F exactly and end just before the menu codes
        ' at &H720, so a longer list would overwrite them.
        Dim Disp_Text_TAB() As String = {
                              " RADIO  ",
                              "SAVE ?  ",
                              "LOAD ?  ",
                              "COTOSE  ",
                              "OFF  ON ",
                              "MEAUAUTO",
                              "  L   H ",
                              "FRCHMR  ",
                              "DEL ADD ",
                              "120 180 ",
                              "WID NAR ",
                              "CAR QDT ",
                              "10M 30M ",
                              " 1H  2H ",
                              "  5 6.25",
                              " 10 12.5",
                              " 25  1 S",
                              "1.5S 2 S",
                              "2.5S 3 S",
                              " +   -  ",
                              "CAR   QT",
                              "DTMFD/QT",
                              "D#QT    ",
                              "LOCKED  ",
                              "UNLOCK  ",
                              " FUNC   ",
                              " NONE   ",
                              "  DIS   ",
                              "  OK    ",
                              "  RED   ",
                              " GREEN  ",
                              " BLUE   ",
                              "ORANGE  ",
                              "PURPLE  ",
                              " CYAN   ",
                              " WHITE  "
                                }
        For k = 0 To UBound(Disp_Text_TAB)
            For l As Integer = 0 To 7 Step 1
                Channel_Data_Byte(j + (k * 8) + l) = GetASCIIIndex(Disp_Text_TAB(k)(l))
            Next
        Next

        '-----------扫描和菜单设置---------------
        i = &H720

        Dim bts2() As Byte
        ' Menu item codes, 37 bytes at &H720-&H744.
        ReDim bts2(36)
        bts2(0) = C_SCAN
        bts2(1) = C_TOT
        bts2(2) = C_VOX
        bts2(3) = C_CAL
        bts2(4) = C_ROG
        bts2(5) = C_BEP
        bts2(6) = C_KY
        bts2(7) = C_MEM
        bts2(8) = C_LED
        bts2(9) = C_POW
        bts2(10) = C_APO
        bts2(11) = C_CTSCAN
        bts2(12) = C_DCSCAN
        bts2(13) = C_SQL
        bts2(14) = C_SAV
        bts2(15) = C_MODE
        bts2(16) = C_C
        bts2(17) = C_R
        bts2(18) = C_T
        bts2(19) = C_OFFSET
        bts2(20) = C_SFT
        bts2(21) = C_STEP
        bts2(22) = C_NW
        bts2(23) = C_FMR
        bts2(24) = C_SCN
        bts2(25) = C_NAME
        bts2(26) = C_NAM
        bts2(27) = C_PRI
        bts2(28) = C_BUS
        bts2(29) = C_VOXDEY
        bts2(30) = C_STE
        bts2(31) = C_COMP
        bts2(32) = C_SCR
        bts2(33) = C_WHISP
        bts2(34) = C_SQMOD
        bts2(35) = C_ANI
        bts2(36) = C_DTMF


        For j8 = 0 To UBound(bts2)
            Channel_Data_Byte(i + j8) = bts2(j8)
        Next

        j = &H750
        ' Stores 34 at &H750, three less than the 37 entries. It is derived from UBound, so it
        ' follows any change to the length of bts2.
        Channel_Data_Byte(j) = (UBound(bts2) + 1 - 3)
        i = &H751
        ' CHSUM must fit 0-255 for this assignment to a Byte.
        Channel_Data_Byte(i) = CHSUM

        j = &H752        '-----------菜单默认霸屏---------------
        Dim KeysL2() As Byte
        ' Default menu values, 37 bytes at &H752-&H776, the same count as bts2. The values are
        ' stored as given.
        ReDim KeysL2(36)
        KeysL2(0) = 3
        KeysL2(1) = 9
        KeysL2(2) = 10
        KeysL2(3) = 4
        KeysL2(4) = 4
        KeysL2(5) = 2
        KeysL2(6) = 2
        KeysL2(7) = 199
        KeysL2(8) = 3
        KeysL2(9) = 2
        KeysL2(10) = 5
        KeysL2(11) = &H33
        KeysL2(12) = &H68
        KeysL2(13) = 10
        KeysL2(14) = 2
        KeysL2(15) = 3
        KeysL2(16) = &H33
        KeysL2(17) = &H33
        KeysL2(18) = &H33
        KeysL2(19) = 0
        KeysL2(20) = 3
        KeysL2(21) = 5
        KeysL2(22) = 2
        KeysL2(23) = 2
        KeysL2(24) = &H2C
        KeysL2(25) = 2
        KeysL2(26) = 200
        KeysL2(27) = 2
        KeysL2(28) = 3
        KeysL2(29) = 2
        KeysL2(30) = 5
        KeysL2(31) = 3
        KeysL2(32) = 2
        KeysL2(33) = 2
        KeysL2(34) = 5
        KeysL2(35) = 2
        KeysL2(36) = 2

        For j8 = 0 To UBound(KeysL2)
            Channel_Data_Byte(j + j8) = KeysL2(j8)
        Next

        '-----------扫描和菜单名称---------------
        i = &H780

        ' Menu names, one column per row. Each 6-character name goes into an 8-byte slot, so bytes
        ' 6-7 of every slot keep &HFF. The 37 slots cover &H780-&H8A7, and a name shorter than 6
        ' characters throws.
        Dim Menu_Name_TAB(,) As String = {
                                {"SCAN  "},
                                {"TOT   "},
                                {"VOX   "},
                                {"CAL   "},
                                {"ROG   "},
                                {"BEP   "},
                                {"KY    "},
                                {"MEM   "},
                                {"LED   "},
                                {"POW   "},
                                {"APO   "},
                                {"CTSCAN"},
                                {"DCSCAN"},
                                {"SQL   "},
                                {"SAV   "},
                                {"MODE  "},
                                {"C     "},
                                {"R     "},
                                {"T     "},
                                {"OFFSET"},
                                {"SFT   "},
                                {" STEP "},
                                {"FMR   "},
                                {"SCN   "},
                                {" NAME "},
                                {"NAM   "},
                                {"PRI   "},
                                {"ANI   "},
                                {"BUS   "},
                                {"N/W   "},
                                {"VOXDEY"},
                                {"STE   "},
                                {"SCR   "},
                                {" DTMF "},
                                {"SQMOD "},
                                {"COMP  "},
                                {"WHISP "}
                                }
        For k = 0 To UBound(Menu_Name_TAB)
            For l As Integer = 0 To 5 Step 1
                Channel_Data_Byte(i + (k * 8) + l) = GetASCIIIndex(Menu_Name_TAB(k, 0)(l))
            Next
        Next

        '-----------默认音符---------------
        i = &H900
        Dim Note_Freq_TAB() As Integer = {
                                      262, 293, 329, 349, 392, 440, 494,
                                      523, 586, 658, 697, 783, 879, 987,
                                      1045, 1171, 1316, 1393, 1563, 1755, 1971,
                                      440, 485, 531, 576, 621, 667, 712,
                                      757, 803, 848, 893, 939, 984, 1029,
                                      1075, 1120, 1165, 1211, 1256, 1301, 1347,
                                      1392, 1437, 1483, 1528, 1573, 1619, 1664,
                                      1709, 1755, 1800
                            }

        ' Each note frequency is multiplied by 16 and stored high byte first, since * binds before
        ' \ and Mod. 440 gives 7040 = &H1B80, written as &H1B, &H80. The 52 entries fill
        ' &H900-&H967, and frequencies up to 4095 fit in 16 bits.
        For j = 0 To UBound(Note_Freq_TAB)
            Channel_Data_Byte(i + j * 2) = Note_Freq_TAB(j) * 16 \ &H100
            Channel_Data_Byte(i + j * 2 + 1) = Note_Freq_TAB(j) * 16 Mod &H100
        Next

        '-----------开关按键音---------------
        i = &H980

        '开机
        GetMusicTAB(Musc_Open, 4, 4)
        ' GetMusicTAB leaves its result in Temp_TAB, and this loop copies Temp_TAB(0) + 2 byte
        ' pairs, reading the count from the first element. The slots from &H980 to &H9A8 are 8
        ' bytes apart, room for four pairs, so a result whose Temp_TAB(0) is above 2 runs into the
        ' next slot.
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next
        '关机
        i = &H988
        GetMusicTAB(Musc_Close, 4, 4)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next
        '发射
        i = &H990
        GetMusicTAB(Musc_TX, 4, 4)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        '接收
        i = &H998
        GetMusicTAB(Musc_RX, 4, 4)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        i = &H9A0
        GetMusicTAB(Musc_Call, 4, 4)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        i = &H9A8
        GetMusicTAB(Musc_Critical, 4, 4)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        ' From here the slots are 16 bytes apart, room for eight pairs each.
        k = &H9B0
        GetMusicTAB(Musc_One_Two_Fail, 4, 1)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(k + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(k + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        k = &H9C0
        GetMusicTAB(Musc_One_Two_Fail1, 4, 1)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(k + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(k + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        k = &H9D0
        GetMusicTAB(Musc_No, 4, 1)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(k + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(k + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        k = &H9E0
        GetMusicTAB(Musc_Ok, 4, 1)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(k + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(k + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        k = &H9F0
        GetMusicTAB(Musc_End, 4, 1)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(k + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(k + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        '七音
        k = &HA00
        ' Seven-tone table at &HA00: byte 0 is the count, byte 1 is 0, then one pair per tone,
        ' then an end pair. The loop bound reads the count back from the image, so changing the 30
        ' here moves both the loop end and the end marker.
        Channel_Data_Byte(k + 0) = 30   '30个
        Channel_Data_Byte(k + 1 + 0) = 0
        For j = 1 To Channel_Data_Byte(k + 0) Step 1
            ' Tones use indices 22 to 51, each with gap value 10. 51 is also the last index of the
            ' 52-entry Note_Freq_TAB table.
            Channel_Data_Byte(k + 0 + j * 2) = j + 21 + 0
            Channel_Data_Byte(k + 1 + j * 2) = 10  '间隔

        Next
        ' End pair after the last tone: &HA00 + 30 * 2 + 2 = &HA3E gets &HFD and &HA3F gets 1. The
        ' table fills &HA00-&HA3F and ends just below &HA40.
        Channel_Data_Byte(k + 0 + (Channel_Data_Byte(k + 0)) * 2 + 2) = &HFD
        Channel_Data_Byte(k + 0 + (Channel_Data_Byte(k + 0)) * 2 + 2 + 1) = 1  '结尾1


        i = &HA40
        ' The last three tunes have 64-byte slots at &HA40, &HA80 and &HAC0, room for 32 pairs
        ' each.
        GetMusicTAB(Musc_1_7, 24, 1)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next
        i = &HA80
        GetMusicTAB(Musc_1_7_1, 60, 1)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next
        i = &HAC0

        GetMusicTAB(Musc_True_Scan, 28, 1)
        For j = 0 To (Temp_TAB(0) + 1) Step 1
            Channel_Data_Byte(i + j * 2) = Temp_TAB(j * 2)
            Channel_Data_Byte(i + 1 + j * 2) = Temp_TAB(j * 2 + 1)
        Next

        '-----------菜单霸屏---------------
        i = &HB00

        '-----------厂家信息---------------
        i = &HB80
    End Sub

    ''' <summary>
    ''' 密码设置: the new password into bytes C_PasswordAddress to +2. Channel_Data_Write and the
    ''' password change (F_WritePassword) both call it with TextBox确认新密码's text.
    ''' </summary>
    Sub Password_Write(ByVal Password_Text As String)
        Dim j As Integer
        Dim Password_Byte() As Byte
        ' Bytes are copied raw, without the GetASCIINum mapping used for names. "12" gives &H31,
        ' &H32, &HFF. Text longer than three bytes is cut, and empty text gives three &HFF.
        Password_Byte = System.Text.Encoding.Default.GetBytes(Password_Text)
        For j = 0 To 2
            If j > UBound(Password_Byte) Then
                Channel_Data_Byte(j + C_PasswordAddress) = &HFF
            Else
                Channel_Data_Byte(j + C_PasswordAddress) = Password_Byte(j)
            End If
        Next
    End Sub

End Class
