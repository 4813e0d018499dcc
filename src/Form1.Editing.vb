' Edits a channel table in a grid and the option controls around it, and runs the menu and toolbar
' commands. An empty receive-frequency cell marks an unused channel row. Clicking such a row sends
' the user into column 0. When an edit ends, CellEndEdit checks the typed frequency by passing it
' through Input_Freq_culi, StringConvertToDouble and Freq_Change_Value, then either fills the row
' with defaults or clears it; the shared flag F_Freq carries the check's result back.
' EditingControlShowing attaches the Cells_KeyPress filter to each cell editor. The file commands
' first commit any open edit with EndEdit, and every toolbar button forwards to a menu item.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here. The grid gets its CHSUM rows before anything touches them. The COM list
    ''' is filled before an index is selected. The column index of the alias is cached last, for use
    ''' by the editing handlers.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.RowCount = CHSUM

        '-------------------------------选项初始化----------------------------
        Call Type_Option_Reset()

        '下拉菜单COM添加
        Call GetSerialPortNames()

        ' Index 0 always exists, because GetSerialPortNames adds COM1 when no port is found.
        COMToolStripMenuItem.ComboBox.SelectedIndex = 0
        COM_Count = 0
        COM_SelectIndex = COMToolStripMenuItem.ComboBox.SelectedIndex

        SerialPort1.PortName = COMToolStripMenuItem.ComboBox.Text
        ToolStripStatusLabel端口.Text = COMToolStripMenuItem.ComboBox.Text


        ' If ReadLine_Text throws for this name, WriteLine_Text is called with the same name
        ' instead, so loading the form does not fail on that step.
        Try
            Call ReadLine_Text("语言")
        Catch ex As Exception
            Call WriteLine_Text("语言")
        End Try

        ' For any other value of Language, neither label handler is called and the controls keep
        ' their designer text.
        Select Case Language
            Case "zh-CHS"
                ToolStripLabel1_Click(sender, e)
            Case "en"
                ToolStripLabel2_Click(sender, e)
        End Select

        ' Setting Parent to Nothing takes the page out of its tab control while the TabPage object
        ' itself still exists.
        TabPage4.Parent = Nothing
        ' The cached index lets the Select Case and the key filters below recognise the alias
        ' column without repeating the name lookup.
        CHNameColumnIndex = DataGridView1.Item("Column信道别名", 0).ColumnIndex()

    End Sub
    'Convert the IFI of the string type to the type of the digital. 
    Function StringConvertToDouble(ByVal numericStr As String) As Object

        '得到字符串
        Dim strNumber As String = numericStr
        '获得小数点的位置
        Dim iPoint As UInteger
        ' When the string has no point, IndexOf gives -1, which cannot be stored in a UInteger.
        ' The overflow is caught, and the original string is returned unchanged; the caller's
        ' implicit conversion then turns it into a number.
        Try
            iPoint = strNumber.IndexOf(".")
        Catch ex As Exception
            Return numericStr
        End Try

        '获得小数点后的位数
        Dim iAfterPointCount As UInteger = strNumber.Length - iPoint - 1
        Dim result As Double
        ' Example "145.125": the point is at 3, so 7-3-1 = 3 digits follow it. "145"&"125" becomes
        ' 145125, and three divisions by 10 give 145.125. With a trailing point, as in "145.", the
        ' count is 0 and only "145" is converted.
        Try
            '如果有小数点
            If iAfterPointCount Then
                '将一个看成是整数
                result = strNumber.Substring(0, iPoint) & strNumber.Substring(iPoint + 1, iAfterPointCount)
                '然后除以相应的10的指数
                For index As UInteger = 0 To iAfterPointCount - 1
                    result /= 10
                Next
            Else
                '如果没有小数点，返回整数
                result = strNumber.Substring(0, iPoint)
            End If
            Return result
        Catch ex As Exception
            ' A non-numeric string fails the implicit conversion to Double, shows a message in the
            ' current language and returns 0.
            Select Case Language
                Case "en"
                    MsgBox("Turn digital format string error", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
                Case "zh-CHS"
                    MsgBox("字符串转数字格式出错", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
            End Select
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Takes a grid column name, checks the cell in that column on the current row, and rewrites it
    ''' in place. It sets F_Freq to True only when the value converted and fell in range;
    ''' CellEndEdit reads F_Freq right after this call.
    ''' </summary>
    Sub Input_Freq_culi(ByVal Rx_or_Tx_freq As String)
        'Where for single stepping frequency value
        Dim iFreq As Double
        Dim Row_Index As Integer
        Dim iFreq_temp As Double

        Row_Index = DataGridView1.CurrentCell.RowIndex

        ' A result that cannot become a Double lands here: the cell is emptied so the row counts
        ' as unused again.
        Try
            iFreq = StringConvertToDouble(DataGridView1.Item(Rx_or_Tx_freq, Row_Index).Value)
        Catch ex As Exception
            Call MsgBox_Freq()
            F_Freq = False

            DataGridView1.Item(Rx_or_Tx_freq, Row_Index).Value = ""
            Exit Sub
        End Try
        F_Freq = True
        ' Freq_Change_Value returns 0 for anything out of range, and 0 is therefore treated as a
        ' rejection.
        iFreq_temp = Freq_Change_Value(iFreq, MaxFreq, MinFreq)

        '判断输入的数是否符合修改标准
        If iFreq_temp = 0 Then

            Call MsgBox_Freq()
            DataGridView1.Item(Rx_or_Tx_freq, Row_Index).Value = ""
            F_Freq = False

        Else
            ' The accepted value is written back in the same 000.00000 form that Freq_Change_Value
            ' parses, for example 145.125 becomes "145.12500".
            DataGridView1.Item(Rx_or_Tx_freq, Row_Index).Value = String.Format("{0:000.00000}", iFreq_temp)
        End If

    End Sub

    ''' <summary>
    ''' Shared by both rejection paths in Input_Freq_culi, so the two paths always show the same
    ''' wording.
    ''' </summary>
    Sub MsgBox_Freq()
        Select Case Language
            Case "en"
                MsgBox("In the receiving frequency and transmitting frequency enter multiple 5K and 6.25K, and between the maximum and minimum", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
            Case "zh-CHS"
                MsgBox("请在接收频率和发射频率框中输入5K和6.25K的倍数,并在最大值和最小值之间", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Type)
        End Select
    End Sub

    ''' <summary>
    ''' Snaps a frequency to the nearest multiple of 5 or 6.25 in its fifth decimal scale, and
    ''' returns the snapped value as a Double. It returns 0 when the value is outside the limits.
    ''' </summary>
    Function Freq_Change_Value(ByVal Freq As Double, ByVal MaxFreq_Temp As Double, ByVal MinFreq_Temp As Double)
        Dim iFreq_str As String
        Dim iFreq_int_5k As Integer
        Dim iFreq_int_6_25k As Integer
        Dim iFreq_int As Integer
        Dim iFreq_temp As Double
        Dim For_Temp As Integer


        ' Dropping the point from the fixed format gives an integer of the value times 100000. For
        ' example, 145.1237 becomes "145.12370" and then 14512370. The slicing assumes exactly
        ' three digits before the point.
        iFreq_str = String.Format("{0:000.00000}", Freq)
        iFreq_int = CInt(iFreq_str.Substring(0, 3) + iFreq_str.Substring(4, 5))


        iFreq_int_5k = iFreq_int Mod 500
        iFreq_int_6_25k = iFreq_int Mod 625

        ' The limits are compared after division by 10, so MaxFreq_Temp and MinFreq_Temp are
        ' expected in a scale ten times finer than iFreq_int.
        If (MaxFreq_Temp / 10 >= iFreq_int) And (iFreq_int >= MinFreq_Temp / 10) Then
            ' CInt rounds the quotient to the nearest whole number (ties go to even), so
            ' For_Temp*625 is the nearest multiple of 625. The same holds for 500 below.
            For_Temp = CInt(iFreq_int / 625)
            If iFreq_int_6_25k > 1250 Then
                For_Temp += 1
            End If
            iFreq_int_6_25k = For_Temp * 625

            For_Temp = CInt(iFreq_int / 500)
            If iFreq_int_5k > 1000 Then
                For_Temp += 1
            End If
            iFreq_int_5k = For_Temp * 500

            ' The closer candidate wins, and a tie keeps the 625 multiple. For 14512370 both give
            ' 14512500, so the result is 145.125. For 14501000, 500 gives the exact 14501000 while
            ' 625 gives 14501250, so the result is 145.01.
            If Math.Abs(iFreq_int_6_25k - iFreq_int) > Math.Abs(iFreq_int_5k - iFreq_int) Then
                iFreq_int = iFreq_int_5k
            Else
                iFreq_int = iFreq_int_6_25k
            End If
        Else
            iFreq_int = 0
        End If

        ' Dividing by 100000 undoes the scaling from the formatted string.
        iFreq_temp = iFreq_int / 100000

        Return iFreq_temp

    End Function

    ''' <summary>
    ''' Puts every option control back to its default. It runs at load and on New. Each
    ''' SelectedIndex refers to a position in that control's item list, so reordering the items
    ''' changes the default.
    ''' </summary>
    Sub Type_Option_Reset()
        'Type Default value
        ComboBox自动关机.SelectedIndex = 0
        ComboBox静噪等级.SelectedIndex = 5
        ComboBox声控增益.SelectedIndex = 0
        ComboBox超时禁发.SelectedIndex = 1
        ComboBox声控延时.SelectedIndex = 2
        ComboBox优先信道.SelectedIndex = 0
        ComboBox消除尾音.SelectedIndex = 1
        ComboBoxPTTID发射.SelectedIndex = 0

        CheckBox侧音.Checked = True
        CheckBox按键音.Checked = True
        CheckBox省电.Checked = True

        ComboBox紧急呼叫开关.SelectedIndex = 0
        ComboBox扫描模式.SelectedIndex = 1
        CheckBox收音机自动切换.Checked = False
        ComboBox键盘锁.SelectedIndex = 0
        CheckBox显示信道别名.Checked = False
        CheckBox显示PTTID.Checked = False
        CheckBox键锁定.Checked = False
        CheckBox扩频.Checked = True

        ComboBox背光灯.SelectedIndex = 0
        ComboBox工作模式.SelectedIndex = 1
        CheckBox启用收音机.Checked = False
        ComboBoxCall铃.SelectedIndex = 0
        ComboBox发射结束音.SelectedIndex = 0
        ComboBox紧急信道.SelectedIndex = 0
        ComboBox步进频率.SelectedIndex = 2
        CheckBox中功率.Checked = False

        ComboBox预载波时间.SelectedIndex = 0
        ComboBox首位DTMF码延时.SelectedIndex = 1
        ComboBox特殊码延时.SelectedIndex = 1
        ComboBox数码间隔时间.SelectedIndex = 1
        ComboBox数码延时时间.SelectedIndex = 1

        TextBox开机显示1.Text = "--XY--"
        TextBox开机显示2.Text = "RT-741"
        TextBoxPTTID.Text = ""
        TextBox电子串号.Text = ""

        'Channel Default value
        TextBox接收频率.Text = "130.00000"
        ' Both frequency boxes start in the same 000.00000 form that the grid uses.
        TextBox发射频率.Text = "130.00000"
        ComboBox亚音频解码.SelectedIndex = 0
        ComboBox亚音频编码.SelectedIndex = 0
        ComboBox繁忙禁发.SelectedIndex = 1
        ComboBox宽窄带.SelectedIndex = 0
        ComboBoxCompanding.SelectedIndex = 0
        ComboBoxSCR.SelectedIndex = 0
        ComboBox扫描添加.SelectedIndex = 1
        ComboBox发射功率.SelectedIndex = 1
        ComboBox倒频.SelectedIndex = 0
        ComboBoxDTMF.SelectedIndex = 0
        ComboBox耳语.SelectedIndex = 0
        'MFA Default value
        TextBox差频值.Text = "000.00000"
        ComboBox差频方向.SelectedIndex = 0
        'Debug Default value
        ComboBox背光灯模式.SelectedIndex = 4
        CheckBox写频快捷键Alt.Checked = False
        CheckBox整机快捷键.Checked = False
        CheckBoxDebugMode.Checked = False


    End Sub


    ''' <summary>
    ''' Fills the current row with default settings after a valid receive frequency is entered. Most
    ''' combo columns take their first item, and companding, scan add and power take their second.
    ''' </summary>
    Sub Channel_Reset()

        Dim iIndex As Integer

        iIndex = DataGridView1.CurrentCell.RowIndex

        ' The transmit frequency starts equal to the receive frequency that was just validated.
        DataGridView1.Item("Column发射频率", iIndex).Value = DataGridView1.Item("Column接收频率", iIndex).Value

        DataGridView1.Item("Column亚音频解码", iIndex).Value = Column亚音频解码.Items(0)

        DataGridView1.Item("Column亚音频编码", iIndex).Value = Column亚音频编码.Items(0)

        DataGridView1.Item("Column繁忙禁发", iIndex).Value = Column繁忙禁发.Items(0)

        DataGridView1.Item("Column宽窄带", iIndex).Value = Column宽窄带.Items(0)

        DataGridView1.Item("Column压扩", iIndex).Value = Column压扩.Items(1)

        DataGridView1.Item("Column扰频", iIndex).Value = Column扰频.Items(0)

        DataGridView1.Item("Column扫描添加", iIndex).Value = Column扫描添加.Items(1)

        DataGridView1.Item("Column发射功率", iIndex).Value = Column发射功率.Items(1)

        DataGridView1.Item("ColumnDTMF", iIndex).Value = ColumnDTMF.Items(0)

        DataGridView1.Item("Column倒频", iIndex).Value = Column倒频.Items(0)

        DataGridView1.Item("Column耳语", iIndex).Value = Column耳语.Items(0)

        ' The alias is numbered from 1, so row index 4 gets "CH.005", which matches the row number
        ' drawn in the header.
        DataGridView1.Item("Column信道别名", iIndex).Value = "CH." + String.Format("{0:000}", (iIndex + 1))

    End Sub

    ''' <summary>
    ''' Clears whichever row holds the current cell.
    ''' </summary>
    Sub Channel_CLR()
        Dim iIndex As Integer

        iIndex = DataGridView1.CurrentCell.RowIndex

        Call Channel_Nop(iIndex)

    End Sub

    ''' <summary>
    ''' Sets all fourteen columns of the given row to "". An empty receive frequency is what the
    ''' click and edit handlers read as an unused channel.
    ''' </summary>
    Sub Channel_Nop(ByVal Ch_No As Integer)

        DataGridView1.Item("Column接收频率", Ch_No).Value = ""

        DataGridView1.Item("Column发射频率", Ch_No).Value = ""

        DataGridView1.Item("Column亚音频解码", Ch_No).Value = ""

        DataGridView1.Item("Column亚音频编码", Ch_No).Value = ""

        DataGridView1.Item("Column繁忙禁发", Ch_No).Value = ""

        DataGridView1.Item("Column宽窄带", Ch_No).Value = ""

        DataGridView1.Item("Column压扩", Ch_No).Value = ""

        DataGridView1.Item("Column扰频", Ch_No).Value = ""

        DataGridView1.Item("Column扫描添加", Ch_No).Value = ""

        DataGridView1.Item("Column发射功率", Ch_No).Value = ""


        DataGridView1.Item("Column倒频", Ch_No).Value = ""

        DataGridView1.Item("ColumnDTMF", Ch_No).Value = ""

        DataGridView1.Item("Column信道别名", Ch_No).Value = ""

        DataGridView1.Item("Column耳语", Ch_No).Value = ""

    End Sub
    ''' <summary>
    ''' Runs when a cell edit ends. A row without a receive frequency is wiped whole, so no settings
    ''' survive on an unused channel.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        Dim Row_Index As Integer
        Dim Column_Index As Integer

        ' The row and column come from the current cell rather than from e.
        Row_Index = DataGridView1.CurrentCell.RowIndex
        Column_Index = DataGridView1.CurrentCell.ColumnIndex

        ' A cell whose value is Nothing also compares equal to "" here, so rows that were never
        ' filled count as empty.
        If "" = DataGridView1.Item("Column接收频率", Row_Index).Value Then
            Call Channel_CLR()
            Exit Sub
        End If


        Select Case Column_Index


            ' A new receive frequency fills the rest of the row only when the transmit cell is
            ' still empty. If the check failed, the row is cleared instead.
            Case 0
                Call Input_Freq_culi("Column接收频率")
                If "" = DataGridView1.Item("Column发射频率", Row_Index).Value Then

                    If True = F_Freq Then
                        Call Channel_Reset()
                    Else
                        Call Channel_CLR()
                    End If

                End If

            Case 1
                Call Input_Freq_culi("Column发射频率")


            ' After column 2 is edited, the encode cell copies its value, but only while the
            ' encode cell still shows its first item. A value chosen separately is kept.
            Case 2
                If Column亚音频编码.Items(0) = DataGridView1.Item("Column亚音频编码", Row_Index).Value Then
                    DataGridView1.Item("Column亚音频编码", Row_Index).Value = DataGridView1.Item("Column亚音频解码", Row_Index).Value
                End If

            Case CHNameColumnIndex
                If "" = DataGridView1.Item("Column信道别名", Row_Index).Value Then
                    DataGridView1.Item("Column信道别名", Row_Index).Value = ""
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Clicking anywhere on an unused row moves the edit to column 0 and selects its text. The
    ''' receive frequency must therefore be entered before any other cell.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick


        Dim Row_Index As Integer

        Row_Index = DataGridView1.CurrentCell.RowIndex
        If "" = DataGridView1.Item("Column接收频率", Row_Index).Value Then
            ' Changing CurrentCell inside CellClick moves focus away from the clicked column.
            DataGridView1.CurrentCell = DataGridView1.Rows.Item(Row_Index).Cells(0)
            DataGridView1.BeginEdit(True)
        End If

    End Sub

    ''' <summary>
    ''' Sets up the editor for each kind of column. The casts assume columns 0, 1 and the alias use
    ''' text boxes, and columns 2 and 3 use combo boxes.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.CurrentCell.ColumnIndex < 2 Then
            Dim editingTextBox As DataGridViewTextBoxEditingControl = CType(e.Control, DataGridViewTextBoxEditingControl)

            ' The grid can hand back an editing control it already used, so the handler is removed
            ' before it is added. This keeps one subscription and one call per key.
            RemoveHandler editingTextBox.KeyPress, AddressOf Cells_KeyPress
            AddHandler editingTextBox.KeyPress, AddressOf Cells_KeyPress
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 2 Or DataGridView1.CurrentCell.ColumnIndex = 3 Then
            ' DropDown style lets the user type a value instead of only picking from the list. The
            ' typed text is then filtered by Cells_KeyPress and limited to 5 characters.
            EditCellComboBox = CType(e.Control, ComboBox)
            EditCellComboBox.DropDownStyle = ComboBoxStyle.DropDown
            EditCellComboBox.MaxLength = 5
            EditCellComboBox.AutoCompleteCustomSource.Clear()
            RemoveHandler EditCellComboBox.KeyPress, AddressOf Cells_KeyPress
            AddHandler EditCellComboBox.KeyPress, AddressOf Cells_KeyPress
        ElseIf DataGridView1.CurrentCell.ColumnIndex = CHNameColumnIndex Then
            Dim Partneditingtextbox As DataGridViewTextBoxEditingControl = CType(e.Control, DataGridViewTextBoxEditingControl)
            Partneditingtextbox.CharacterCasing = CharacterCasing.Upper
            ' The warning flag is reset at the start of each alias edit, so the message can appear
            ' once per edit.
            F_KeyPress = False
            RemoveHandler Partneditingtextbox.KeyPress, AddressOf Cells_KeyPress
            AddHandler Partneditingtextbox.KeyPress, AddressOf Cells_KeyPress
        End If
    End Sub

    ''' <summary>
    ''' Filters keys by the current column. The alias allows digits, letters (its editor turns them
    ''' to capitals after this check) and . + - * / # ?. The
    ''' frequency columns allow digits, the point and backspace. Columns 2 and 3 also allow D, N and
    ''' I.
    ''' </summary>
    Private Sub Cells_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' The alias check runs first and exits. Its allowed set differs from the one the frequency
        ' columns use.
        If DataGridView1.CurrentCell.ColumnIndex = CHNameColumnIndex Then
            If e.KeyChar = ControlChars.Back Or Char.IsDigit(e.KeyChar) Or Char.IsUpper(Char.ToUpper(e.KeyChar)) Or e.KeyChar = "." Or e.KeyChar = "+" Or e.KeyChar = "-" Or e.KeyChar = "*" Or e.KeyChar = "/" Or e.KeyChar = "#" Or e.KeyChar = "?" Then
                e.Handled = False
                Exit Sub
            Else
                e.Handled = True
                ' After the first warning, further rejected keys in the same edit are dropped
                ' silently.
                If F_KeyPress = True Then
                    Exit Sub
                End If
                Select Case Language
                    Case "en"
                        MsgBox("Please enter the numbers and letters, special symbols + - * /?.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Type)
                    Case "zh-CHS"
                        MsgBox("请输入数字和字母,特殊符号+-*/?.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Type)
                End Select
                F_KeyPress = True
            End If
            Exit Sub
        End If
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "." Then
            e.Handled = False
            Exit Sub
        End If
        ' Only columns 2 and 3 reach this point with extra letters allowed. Columns 0 and 1 reject
        ' any remaining key.
        If DataGridView1.CurrentCellAddress.X = 2 Or DataGridView1.CurrentCellAddress.X = 3 Then
            If e.KeyChar = "D" Or e.KeyChar = "N" Or e.KeyChar = "I" Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Else
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' Allows digits, backspace and one point in the box. A point is refused when the text already
    ''' contains one. The receive and offset boxes below use the same rule on their own text.
    ''' </summary>
    Private Sub TextBox发射频率_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox发射频率.KeyPress

        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "." Then
            If e.KeyChar = "." And InStr(TextBox发射频率.Text, ".") > 0 Then '需要检查是否已经有小数点--InStr函数可求子字符串在字符串中出现的位置，若大于零，则存在
                e.Handled = True
                Exit Sub
            Else
                e.Handled = False
                Exit Sub
            End If
        Else
            e.Handled = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same filter as the transmit box, checked against the receive box's text.
    ''' </summary>
    Private Sub TextBox接收频率_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox接收频率.KeyPress

        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "." Then
            If e.KeyChar = "." And InStr(TextBox接收频率.Text, ".") > 0 Then '需要检查是否已经有小数点--InStr函数可求子字符串在字符串中出现的位置，若大于零，则存在
                e.Handled = True
                Exit Sub
            Else
                e.Handled = False
                Exit Sub
            End If
        Else
            e.Handled = True
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Same filter again, applied to the offset value box.
    ''' </summary>
    Private Sub TextBox差频值_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox差频值.KeyPress

        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "." Then
            If e.KeyChar = "." And InStr(TextBox差频值.Text, ".") > 0 Then '需要检查是否已经有小数点--InStr函数可求子字符串在字符串中出现的位置，若大于零，则存在
                e.Handled = True
                Exit Sub
            Else
                e.Handled = False
                Exit Sub
            End If
        Else
            e.Handled = True
            Exit Sub
        End If


    End Sub

    '下拉菜单  COM添加

    Public Sub GetSerialPortNames()
        '获取各种串口对象
        For Each sp As String In My.Computer.Ports.SerialPortNames
            Me.COMToolStripMenuItem.ComboBox.Items.Add(sp)
        Next
        ' The fallback keeps the list non-empty, so callers can always select index 0. Names are
        ' appended, so the list must be cleared first when it is refreshed.
        If Me.COMToolStripMenuItem.ComboBox.Items.Count < 1 Then
            Me.COMToolStripMenuItem.ComboBox.Items.Add("COM1")
        End If
    End Sub

    ''' <summary>
    ''' Reading the port list again on each click picks up ports added or removed since the last
    ''' read.
    ''' </summary>
    Private Sub COMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMToolStripMenuItem.Click
        Dim Index As Integer


        ' Without this Clear, GetSerialPortNames would append a second copy of every name.
        COMToolStripMenuItem.ComboBox.Items.Clear()
        Call GetSerialPortNames()

        ' The current text keeps its selection at its place in the refreshed list. If it is no
        ' longer among the ports, the selection falls back to the first entry, which always exists.
        Index = COMToolStripMenuItem.ComboBox.FindStringExact(COMToolStripMenuItem.ComboBox.Text)
        If Index = -1 Then
            COMToolStripMenuItem.ComboBox.SelectedIndex = 0
        Else
            COMToolStripMenuItem.ComboBox.SelectedIndex = Index
        End If

        ' COM_SelectIndex is kept in step with the refreshed selection.
        COM_SelectIndex = COMToolStripMenuItem.ComboBox.SelectedIndex

    End Sub

    ''' <summary>
    ''' The chosen port is applied when the mouse leaves the menu item, not when the selection
    ''' changes. The status label and SerialPort1 are updated together.
    ''' </summary>
    Private Sub COMToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMToolStripMenuItem.MouseLeave
        ToolStripStatusLabel端口.Text = COMToolStripMenuItem.ComboBox.Text
        SerialPort1.PortName = COMToolStripMenuItem.ComboBox.Text
    End Sub
    ' 画GroupBox1
    ' 画GroupBox1的边框
    Private Sub GroupBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox1.Paint

        ' Draws a black frame 1 pixel inside the box, with the top line at y 7. The top line has a
        ' gap from x 8 to the caption's measured width plus 8, so the caption is not struck
        ' through.
        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox1.Text, GroupBox1.Font).Width + 8, 7, GroupBox1.Width - 2, 7)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox1.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox1.Height - 2, GroupBox1.Width - 2, GroupBox1.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox1.Width - 2, 7, GroupBox1.Width - 2, GroupBox1.Height - 2)

    End Sub
    ''' <summary>
    ''' Same frame as GroupBox1, measured against this box's own caption.
    ''' </summary>
    Private Sub GroupBox4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox4.Paint

        e.Graphics.DrawLine(Pens.Black, 1, 7, 8, 7)
        e.Graphics.DrawLine(Pens.Black, e.Graphics.MeasureString(GroupBox4.Text, GroupBox4.Font).Width + 8, 7, GroupBox4.Width - 2, 7)
        e.Graphics.DrawLine(Pens.Black, 1, 7, 1, GroupBox4.Height - 2)
        e.Graphics.DrawLine(Pens.Black, 1, GroupBox4.Height - 2, GroupBox4.Width - 2, GroupBox4.Height - 2)
        e.Graphics.DrawLine(Pens.Black, GroupBox4.Width - 2, 7, GroupBox4.Width - 2, GroupBox4.Height - 2)

    End Sub

    Private Sub DataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint

        ' Row numbers are 1-based, drawn 10 and 5 pixels into each row's bounds in the grid's cell
        ' font.
        Dim RowNum As String = (e.RowIndex + 1).ToString()
        Dim HeadBrush As Brush
        HeadBrush = New SolidBrush(DataGridView1.RowHeadersDefaultCellStyle.ForeColor)

        '下面的语句绘制当前行的行首标头 
        'Row Header control 
        e.Graphics.DrawString(RowNum, DataGridView1.DefaultCellStyle.Font, HeadBrush, e.RowBounds.Location.X + 10, e.RowBounds.Location.Y + 5)
        ' A new brush is made for every painted row, so it is disposed here each time.
        HeadBrush.Dispose()
    End Sub
    'Reading MenuItem
    Private Sub 读频RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 读频RToolStripMenuItem.Click

        'Turn off Datagridview editor
        DataGridView1.EndEdit()

        '打开设置密码
        F_Debugging_Type = False
        F_Debugging = False
        F_WritePassword = False
        F_ReadPassword = False
        读频提示框.ShowDialog()

    End Sub
    'About us
    Private Sub 关于TCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于TCToolStripMenuItem.Click
        AboutBox关于.ShowDialog()
    End Sub
    'Writing MenuItem
    Private Sub 写频WToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 写频WToolStripMenuItem.Click
        ' EndEdit commits an open cell edit and raises CellEndEdit, so a half-typed frequency is
        ' checked before the dialog runs. The four flags are cleared first, as in the read
        ' command.
        DataGridView1.EndEdit()
        '打开设置密码
        F_Debugging_Type = False
        F_Debugging = False
        F_WritePassword = False
        F_ReadPassword = False
        写频提示框.ShowDialog()
    End Sub
    'New File MenuItem
    Private Sub 新建NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新建NToolStripMenuItem.Click
        Dim Index As Integer
        'Turn off Datagridview editor
        DataGridView1.EndEdit()

        Type_Option_Reset()

        ' Loops over the same CHSUM rows that Form1_Load created.
        For Index = 0 To CHSUM - 1
            Channel_Nop(Index)
        Next


    End Sub
    'Open File MenuItem
    Private Sub 打开OToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开OToolStripMenuItem.Click
        'Turn off Datagridview editor
        DataGridView1.EndEdit()

        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "f_save files (*.dac)|*.dac"
        OpenFileDialog1.InitialDirectory = "C:\"
        OpenFileDialog1.RestoreDirectory = True '1.记忆功能（再次打开时会默认上一次打开的路径）
        SaveFileDialog1.CreatePrompt = True
        SaveFileDialog1.OverwritePrompt = True

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then '显示文件对话框
            ' The path goes to ReadLine_Text, the same routine Form1_Load calls with a fixed name.
            ' Nothing happens when the dialog is cancelled.
            ReadLine_Text(OpenFileDialog1.FileName)
        End If

    End Sub
    'Save MenuItem
    Private Sub 保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存SToolStripMenuItem.Click

        'Turn off Datagridview editor
        DataGridView1.EndEdit()

        SaveFileDialog1.FileName = ""
        SaveFileDialog1.Title = "保存"
        SaveFileDialog1.Filter = "f_save files (*.dac)|*.dac"
        SaveFileDialog1.InitialDirectory = "C:\"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.CreatePrompt = True
        SaveFileDialog1.OverwritePrompt = True
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then '显示文件对话框
            ' Writing happens only when the dialog returns OK.
            WriteLine_Text(SaveFileDialog1.FileName)
        End If
    End Sub
    'Exit MenuItem
    Private Sub 退出XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出XToolStripMenuItem.Click

        Me.Close()
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' PerformClick runs the menu item's handler, so the toolbar and the menu share one code
        ' path.
        Me.新建NToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.打开OToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.保存SToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.写频WToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.读频RToolStripMenuItem.PerformClick()
    End Sub

End Class
