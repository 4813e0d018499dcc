Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RSR232Time = RSR232Time - 1
        Time_Count = Time_Count + 1

        '-------------------------------------------------------------------------
        '信道表、所有参数都读完后
        If 0 = F_RSR232_End Then
            '-------------------------------------------------------------------------
            '要发送超时
            If 0 = RSR232Time Then
                '-------------------------------------------------------------------------
                'COM没打开，则关掉定时器，重发，直到发完所有的COM
                COM_Count = COM_Count + 1
                ' Each timeout moves on to the next listed port. Once the timeout count passes the
                ' number of listed ports, the transfer is abandoned and the timer stopped.
                If COM_Count > COMToolStripMenuItem.ComboBox.Items.Count Then
                    Timer1.Enabled = False
                    Select Case Language
                        Case "en"
                            Call MsgBox("Transmission interruption, please check connections and try again!!!", vbExclamation + vbDefaultButton1, Type)
                        Case "zh-CHS"
                            Call MsgBox("传输中断请检测线路连接后重试!!!", vbExclamation + vbDefaultButton1, Type)
                    End Select
                    RSR232_OverTime_Exit()
                Else
                    '-------------------------------------------------------------------------
                    '设置“在输入流中尝试读取序列是否遇到终止字节时发生的行为”属性
                    SerialPort1.DiscardNull = True
                    '-------------------------------------------------------------------------
                    '串行端口打开的话，就先关掉
                    If SerialPort1.IsOpen = True Then
                        ' Blocks the UI thread for half a second, then lets queued window messages
                        ' run before the port is closed.
                        System.Threading.Thread.Sleep(500)
                        Application.DoEvents()
                        SerialPort1.Close()
                    End If
                    '-------------------------------------------------------------------------
                    'COM发完所有的，从头开始
                    COM_SelectIndex = COM_SelectIndex + 1
                    ' Wraps back to the first listed port.
                    If COM_SelectIndex >= COMToolStripMenuItem.ComboBox.Items.Count Then
                        COM_SelectIndex = 0
                    End If
                    '-------------------------------------------------------------------------
                    'COM下拉框换成当前COM，起始字符要显示到状态栏
                    COMToolStripMenuItem.ComboBox.SelectedIndex = COM_SelectIndex
                    ' Shows the port now being tried.
                    ToolStripStatusLabel端口.Text = COMToolStripMenuItem.ComboBox.Text
                    '-------------------------------------------------------------------------
                    '发一次COM完成，重新复制串行端口
                    SerialPort1.PortName = COMToolStripMenuItem.ComboBox.Text.ToString
                    '-------------------------------------------------------------------------
                    '自己用的定时器，重新计时，发送起始字符
                    RSR232Time = 300
                    '-------------------------------------------------------------------------
                    '重新打开串行端口
                    SerialPort1.Open()
                    '-------------------------------------------------------------------------
                    '准备发送起始程序
                    UART_Send_COM_START()
                End If
            ElseIf 0 = RSR232Stact Then
                '-------------------------------------------------------------------------
                '非读写的时候，计数到2清零
                If Time_Count >= 2 Then
                    ' While idle the counter only cycles 0, 1, 2 and back to 0.
                    Time_Count = 0
                End If
            Else
                ' &H52 is the read command and &H55 the write command, matching the dialog each
                ' one updates. JianDouValue must stay within the progress bar's range or setting
                ' Value throws. D4 pads it, e.g. 37 shows as "0037".
                Select Case RSR232Com
                    Case &H52
                        读频提示框.ProgressBar读频.Value = JianDouValue
                        读频提示框.Label1.Text = "Byte:    " & String.Format("{0:D4}", JianDouValue)
                    Case &H55
                        写频提示框.ProgressBar写频.Value = JianDouValue
                        写频提示框.Label1.Text = "Byte:    " & String.Format("{0:D4}", JianDouValue)
                End Select
            End If
        Else
            '-------------------------------------------------------------------------
            '读写时允许定时发命令,都读过了或者中断的话，F_RSR232_End=1，就没这函数了
            Select Case RSR232Com
                '-------------------------------------------------------------------------
                '读写命令完成(除了读写条码)，F_RSR232_End=1
                Case &H52
                    ' The closing command is sent and the transfer shut down before the received
                    ' bytes are decoded into the grid. Writing has nothing to decode.
                    RSR232_SendCom(0)
                    RSR232_OverTime_Exit()
                    Channel_Data_Read()
                Case &H55
                    RSR232_SendCom(1)
                    RSR232_OverTime_Exit()
            End Select
        End If
    End Sub

    Delegate Sub DelegateForm(ByVal name As String)

    Public Sub FormClose(ByVal name As String)
        ' Invoke runs CloseForm on the thread that owns this form and waits for it to finish, so
        ' this can be called from a worker thread such as a serial port event. The form's handle
        ' must already exist.
        Me.Invoke(New DelegateForm(AddressOf CloseForm), name)
    End Sub
    Public Sub CloseForm(ByVal name As String)

        Select Case name
            ' Names must match exactly; any other name does nothing. The bar is reset so the
            ' dialog starts empty next time.
            Case "读频提示框"
                读频提示框.Button1.Enabled = True
                读频提示框.ProgressBar读频.Value = 0
                读频提示框.Close()
            Case "写频提示框"
                写频提示框.Button1.Enabled = True
                写频提示框.ProgressBar写频.Value = 0
                写频提示框.Close()

        End Select


    End Sub


    Dim MaxFreq As Double = 600000000 '发射上限
    Dim MinFreq As Double = 100000000 '发射下限
    ''' <summary>
    ''' Computed from the two fields above when the form instance is built. Field initializers run
    ''' in declaration order, so this line must stay below them or it would read them as zero. With
    ''' the current values it is 500000000, the widest gap between two in-range frequencies.
    ''' </summary>
    Dim SFTMaxFreq As Double = MaxFreq - MinFreq
    Dim SFTMinFreq As Double = 0
    Dim F_Freq As Boolean = True

    ''' <summary>
    ''' Single-bit masks, each twice the one before.
    ''' </summary>
    Private Bit0 As Byte = 1
    Private Bit1 As Byte = 2
    Private Bit2 As Byte = 4
    Private Bit3 As Byte = 8
    Private Bit4 As Byte = 16
    Private Bit5 As Byte = 32
    Private Bit6 As Byte = 64
    Private Bit7 As Byte = 128
    Private CHSUM As Byte = 199

    '=========================================================================
    'Data的32字节
    Private C_SCAN As Byte = 0 'BIT0
    Private C_TOT As Byte = 1 'BIT1
    Private C_VOX As Byte = 2 'BIT2
    Private C_CAL As Byte = 3 'BIT3
    Private C_ROG As Byte = 4 'BIT4
    Private C_BEP As Byte = 5 'BIT5
    Private C_KY As Byte = 6 'BIT6
    Private C_MEM As Byte = 7 'BIT7
    Private C_LED As Byte = 8 'BIT8
    Private C_POW As Byte = 9 'BIT9
    Private C_APO As Byte = 10 'BIT10
    Private C_CTSCAN As Byte = 11 'BIT11
    Private C_DCSCAN As Byte = 12 'BIT12
    Private C_SQL As Byte = 13 'BIT13
    Private C_SAV As Byte = 14 'BIT14
    Private C_MODE As Byte = 15 'BIT15
    Private C_C As Byte = 16 'BIT16
    Private C_R As Byte = 17 'BIT17
    Private C_T As Byte = 18 'BIT18
    Private C_OFFSET As Byte = 19 'BIT19
    Private C_SFT As Byte = 20 'BIT20
    Private C_STEP As Byte = 21 'BIT21
    Private C_FMR As Byte = 22 'BIT22
    Private C_SCN As Byte = 23 'BIT23
    Private C_NAME As Byte = 24 'BIT24
    Private C_NAM As Byte = 25 'BIT25
    Private C_PRI As Byte = 26 'BIT26
    Private C_ANI As Byte = 27 'BIT27
    Private C_BUS As Byte = 28 'BIT28
    Private C_NW As Byte = 29 'BIT29
    Private C_VOXDEY As Byte = 30 'BIT30
    Private C_STE As Byte = 31 'BIT31
    Private C_SCR As Byte = 32 'BIT32
    Private C_DTMF As Byte = 33 'BIT33
    Private C_SQMOD As Byte = 34 'BIT34
    Private C_COMP As Byte = 35 'BIT35
    Private C_WHISP As Byte = 36 'BIT36
    '======================================================
    '按键的短按
    Private C_SHORTCUT_DIS As Byte = 255
    Private C_SHORTCUT_FM As Byte = 254
    Private C_SHORTCUT_R As Byte = 253
    Private C_SHORTCUT_SCAN As Byte = 252
    Private C_SHORTCUT_SAVECH As Byte = 251
    Private C_SHORTCUT_MEM As Byte = 250
    Private C_SHORTCUT_LOCK As Byte = 249
    '=========================================================================
    '按键
    Private C_Key_A As Byte = 10
    Private C_Key_B As Byte = 11
    Private C_Key_CALL As Byte = 12
    Private C_Key_MONI As Byte = 13
    Private C_Key_LAMP As Byte = 14
    Private C_Key_MENU As Byte = 15
    Private C_Key_FUN As Byte = 16
    Private C_Key_DOWN As Byte = 17
    Private C_Key_UP As Byte = 18
    Private MyCollections As New Collection

    ''' <summary>
    ''' The UI culture is set before InitializeComponent so the designer resources load in the saved
    ''' language. Language must be a valid culture name or CultureInfo throws.
    ''' </summary>
    Public Sub New()
        ' 此调用是设计器必需的。
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(Language)
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    '语言
    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Commits the cell being edited so the table written below includes it. The table is
        ' saved, the combo columns are refilled in the new language, and only then is the table
        ' read back.
        DataGridView1.EndEdit()
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("zh-CHS")
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString
        WriteLine_Text("语言")
        WriteLine_Text("信道表")
        Language_rs("zh-CHS")
        ReadLine_Text("信道表")

    End Sub

    Private Sub ToolStripLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataGridView1.EndEdit()
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString
        WriteLine_Text("语言")
        WriteLine_Text("信道表")
        Language_rs("en")
        ReadLine_Text("信道表")
    End Sub

    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As ComponentModel.ComponentResourceManager)
        Dim c As Control
        Dim itemsCount As Integer
        Dim i As Integer
        For Each c In control.Controls
            res.ApplyResources(c, c.Name)
            Call ApplyResouce(c, res)
            ' Tool strip items live in Items, not in Controls, so they are walked by the ToolStrip
            ' overload.
            If c.GetType().IsSubclassOf(GetType(ToolStrip)) Then
                Call ApplyResouce(DirectCast(c, ToolStrip), res)
            End If
            If TypeOf c Is ComboBox Then
                itemsCount = DirectCast(c, ComboBox).Items.Count - 1
                For i = 0 To itemsCount
                    If i = 0 Then
                        ' Resource keys follow the designer pattern: item 0 is "Name.Items", later
                        ' items are "Name.Items1", "Name.Items2" and so on, so every existing item
                        ' needs a matching entry.
                        DirectCast(c, ComboBox).Items(i) = res.GetString(DirectCast(c, ComboBox).Name & ".Items")
                    Else
                        DirectCast(c, ComboBox).Items(i) = res.GetString(DirectCast(c, ComboBox).Name & ".Items" & i)
                    End If
                Next
            End If
            If TypeOf c Is DataGridView Then
                itemsCount = DirectCast(c, DataGridView).Columns.Count - 1
                For i = 0 To itemsCount
                    ' Grid columns are not controls, so the loop above never reaches them.
                    res.ApplyResources(DirectCast(c, DataGridView).Columns(i), DirectCast(c, DataGridView).Columns(i).Name)
                Next
            End If
        Next
    End Sub

    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As ComponentModel.ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            Dim item As ToolStripItem
            For Each item In toolstrip.Items
                ApplyResouce(item, resources)
            Next item
        End If
    End Sub

    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As ComponentModel.ComponentResourceManager)
        resources.ApplyResources(item, item.Name)
        ' Drop-down items can nest, so this recurses through every level.
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim item2 As ToolStripDropDownItem = DirectCast(item, ToolStripDropDownItem)
            If item2.DropDownItems.Count > 0 Then
                Dim _item As ToolStripItem
                For Each _item In item2.DropDownItems
                    ApplyResouce(_item, resources)
                Next _item
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows grid data errors, such as a cell value missing from its combo list, so no default
    ''' error dialog appears.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        '	Do Nothing
    End Sub

    Public Sub Language_rs(ByVal Language_Temp As String)
        '设定语言
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(Language_Temp)
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString
        '得到设定语言的缩写ISO3316,
        '中文为zh-CHS；英文为en-US；德语为de-DE

        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form1))
        Cursor.Current = Cursors.WaitCursor
        '将文本更新到窗体上

        resources.ApplyResources(Me, "$this")
        Call ApplyResouce(Me, resources)

        '========================================================================
        '更新窗体1的部分列表
        Column发射功率.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column发射功率.Items.AddRange(New Object() {"低", "高"})
            Case "en"
                Column发射功率.Items.AddRange(New Object() {"Low", "High"})
        End Select
        Column宽窄带.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column宽窄带.Items.AddRange(New Object() {"宽带", "窄带"})
            Case "en"
                Column宽窄带.Items.AddRange(New Object() {"Wide", "Narrow"})
        End Select
        Column繁忙禁发.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column繁忙禁发.Items.AddRange(New Object() {"关闭", "载波", "信令"})
            Case "en"
                Column繁忙禁发.Items.AddRange(New Object() {"No", "Carrier", "QT/DQT"})
        End Select
        Column扫描添加.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column扫描添加.Items.AddRange(New Object() {"删除", "添加"})
            Case "en"
                Column扫描添加.Items.AddRange(New Object() {"Del", "Add"})
        End Select
        Column倒频.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column倒频.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Column倒频.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        Column压扩.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column压扩.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Column压扩.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        Column扰频.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column扰频.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Column扰频.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        Column耳语.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column耳语.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Column耳语.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        ColumnDTMF.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                ColumnDTMF.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                ColumnDTMF.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        Select Case Language
            Case "zh-CHS"
                DataGridView1.TopLeftHeaderCell.Value = "信道"
            Case "en"
                DataGridView1.TopLeftHeaderCell.Value = "CH"
        End Select
        ToolStripButton5.Image = My.Resources._1
        ToolStripLabel1.Image = My.Resources.china_flag
        ToolStripLabel2.Image = My.Resources.united_kingdom_great_britain
        '读频
        resources = New ComponentModel.ComponentResourceManager(GetType(读频提示框))
        resources.ApplyResources(读频提示框, "$this")
        Call ApplyResouce(读频提示框, resources)
        '写频
        resources = New ComponentModel.ComponentResourceManager(GetType(写频提示框))
        resources.ApplyResources(写频提示框, "$this")
        Call ApplyResouce(写频提示框, resources)
        '关于
        resources = New ComponentModel.ComponentResourceManager(GetType(AboutBox关于))
        resources.ApplyResources(AboutBox关于, "$this")
        Call ApplyResouce(AboutBox关于, resources)
    End Sub

    Private Sub TextBox发射频率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox发射频率.LostFocus
        Dim Freq As Double
        ' An empty box falls back to 144. Freq_Change_Value returns 0 when the value is rejected,
        ' which shows a message and also falls back to 144. The result is shown as e.g.
        ' "144.00000".
        If TextBox发射频率.Text = "" Then
            Freq = 144
        Else
            Freq = StringConvertToDouble(TextBox发射频率.Text)
            Freq = Freq_Change_Value(Freq, MaxFreq, MinFreq)
            '失败，返回0 
            If 0 = Freq Then
                MsgBox_Freq()
                Freq = 144
            End If
        End If
        TextBox发射频率.Text = String.Format("{0:000.00000}", Freq)
        ' The two texts are converted to Double implicitly when passed in.
        Get_SFT_Freq(TextBox发射频率.Text, TextBox接收频率.Text)
    End Sub

    Private Sub TextBox接收频率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox接收频率.LostFocus
        Dim Freq As Double
        If TextBox接收频率.Text = "" Then
            Freq = 144
        Else
            Freq = StringConvertToDouble(TextBox接收频率.Text)
            Freq = Freq_Change_Value(Freq, MaxFreq, MinFreq)
            '失败，返回0 
            If 0 = Freq Then
                MsgBox_Freq()
                Freq = 144
            End If
        End If
        TextBox接收频率.Text = String.Format("{0:000.00000}", Freq)
        Get_SFT_Freq(TextBox发射频率.Text, TextBox接收频率.Text)
    End Sub

    ''' <summary>
    ''' Index 0 means transmit equals receive, 1 means transmit above receive (+) and 2 means below
    ''' (-). Example: TX 145.60000 and RX 145.00000 give index 1 and offset "000.60000". When the
    ''' two are equal the offset text is left as it is.
    ''' </summary>
    Sub Get_SFT_Freq(ByVal TX_Freq As Double, ByVal RX_Freq As Double)
        Dim SFTFreq As Double
        If TX_Freq = RX_Freq Then
            ComboBox差频方向.SelectedIndex = 0
        Else
            If TX_Freq < RX_Freq Then
                ComboBox差频方向.SelectedIndex = 2
            Else
                ComboBox差频方向.SelectedIndex = 1
            End If
            SFTFreq = Math.Abs(TX_Freq - RX_Freq)
            TextBox差频值.Text = String.Format("{0:000.00000}", SFTFreq)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the transmit frequency from receive and offset, e.g. RX 145.00000 with direction
    ''' "-" and offset 0.6 gives 144.40000. If the result falls outside the transmit range, the
    ''' channel drops back to simplex: TX equals RX, offset zero, direction "=".
    ''' </summary>
    Private Sub ComboBox差频方向_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SFTFreq As Double
        If TextBox差频值.Text = "" Then
            SFTFreq = 0
        Else
            SFTFreq = StringConvertToDouble(TextBox差频值.Text)
        End If

        Select Case ComboBox差频方向.SelectedIndex
            Case 0 '=
                TextBox发射频率.Text = TextBox接收频率.Text
            Case 2 '-
                SFTFreq = StringConvertToDouble(TextBox接收频率.Text) - SFTFreq
                SFTFreq = Freq_Change_Value(SFTFreq, MaxFreq, MinFreq)
                '失败，返回0 
                If 0 = SFTFreq Then
                    TextBox发射频率.Text = TextBox接收频率.Text
                    TextBox差频值.Text = String.Format("{0:000.00000}", 0.0)
                    ComboBox差频方向.SelectedIndex = 0
                Else
                    TextBox发射频率.Text = String.Format("{0:000.00000}", SFTFreq)
                End If
            Case 1 '+
                SFTFreq = StringConvertToDouble(TextBox接收频率.Text) + SFTFreq
                SFTFreq = Freq_Change_Value(SFTFreq, MaxFreq, MinFreq)
                '失败，返回0 
                If 0 = SFTFreq Then
                    TextBox发射频率.Text = TextBox接收频率.Text
                    TextBox差频值.Text = String.Format("{0:000.00000}", 0.0)
                    ComboBox差频方向.SelectedIndex = 0
                Else
                    TextBox发射频率.Text = String.Format("{0:000.00000}", SFTFreq)
                End If
        End Select
    End Sub

    Private Sub TextBox差频值_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SFTFreq As Double
        If TextBox差频值.Text = "" Then
            SFTFreq = 0
        Else
            SFTFreq = StringConvertToDouble(TextBox差频值.Text)
            ' The offset is limited to 0 up to SFTMaxFreq rather than to the transmit range.
            SFTFreq = Freq_Change_Value(SFTFreq, SFTMaxFreq, SFTMinFreq)
        End If
        TextBox差频值.Text = String.Format("{0:000.00000}", SFTFreq)
        Select Case ComboBox差频方向.SelectedIndex
            Case 0 '=
            Case 2 '-
                SFTFreq = StringConvertToDouble(TextBox接收频率.Text) - SFTFreq
                TextBox发射频率.Text = String.Format("{0:000.00000}", SFTFreq)
            Case 1 '+
                SFTFreq = StringConvertToDouble(TextBox接收频率.Text) + SFTFreq
                TextBox发射频率.Text = String.Format("{0:000.00000}", SFTFreq)
        End Select
    End Sub

    Private Sub TextBoxPTTID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Accepts only DTMF characters: digits, # and *, A to D in either case, and backspace
        ' (Chr(8)). Handled = True discards every other key.
        If Char.IsDigit(e.KeyChar) Or CStr(e.KeyChar) = "#" Or CStr(e.KeyChar) = "*" Or CStr(e.KeyChar) = "A" Or CStr(e.KeyChar) = "B" Or CStr(e.KeyChar) = "C" Or CStr(e.KeyChar) = "D" Or e.KeyChar = Chr(8) Or CStr(e.KeyChar) = "a" Or CStr(e.KeyChar) = "b" Or CStr(e.KeyChar) = "c" Or CStr(e.KeyChar) = "d" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

End Class
