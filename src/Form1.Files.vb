Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the screen from a line-per-value text file. The format is purely positional: each
    ''' ReadLine feeds one fixed field, so inserting, removing or reordering a line shifts every
    ''' field after it.
    ''' </summary>
    Public Sub ReadLine_Text(ByVal File_Name As String)

        ' Rcout is the grid row, counting channels from 0 to CHSUM - 1. Rlock is reset for each
        ' row and is set only when both frequency cells of that row came back empty.
        Dim Rcout As Integer = 0
        Dim Rlock As Boolean = False
        ' The stream is opened before anything is read. If the path cannot be opened, the
        ' exception leaves the method before any control on the form has changed.
        Dim readOfStream As System.IO.StreamReader
        ' These two names are looked up in the program folder. Any other name is opened as a path
        ' exactly as given.
        If File_Name = "信道表" Then
            ' The name is joined to the program folder with a backslash, so the file must sit
            ' directly beside the executable.
            readOfStream = System.IO.File.OpenText(Application.StartupPath + "\信道表")
        ElseIf File_Name = "语言" Then
            readOfStream = System.IO.File.OpenText(Application.StartupPath + "\语言")
        Else
            readOfStream = New System.IO.StreamReader(File_Name)
        End If


        ' The language file uses only its first line. The screen is left untouched.
        If File_Name = "语言" Then
            ' Only the first line is taken. An empty file makes ReadLine return Nothing, and
            ' Language receives that.
            Language = readOfStream.ReadLine()
            ' The language branch closes its own stream because it returns early and never reaches
            ' the close at the end of the method.
            readOfStream.Close()
            Exit Sub
        End If

        ' The header takes 15 lines, one per top-of-form field. Numeric lines are converted to
        ' Integer for SelectedIndex, so non-numeric text throws here, outside the Try below.
        TextBox接收频率.Text = readOfStream.ReadLine()
        ' The two header frequencies and the two header tone fields go in as plain text, so any
        ' string is accepted and none of these four lines can fail.
        TextBox发射频率.Text = readOfStream.ReadLine()
        ComboBox亚音频解码.Text = readOfStream.ReadLine()
        ComboBox亚音频编码.Text = readOfStream.ReadLine()
        ' The line is converted to an Integer and set as the selected index. For example, "2"
        ' selects the third entry and "-1" clears the selection. The writer produces -1 when
        ' nothing is selected, so an empty choice survives a save and reload. A number past the
        ' last item throws.
        ComboBox繁忙禁发.SelectedIndex = readOfStream.ReadLine()
        ComboBox宽窄带.SelectedIndex = readOfStream.ReadLine()
        ComboBoxCompanding.SelectedIndex = readOfStream.ReadLine()
        ComboBoxSCR.SelectedIndex = readOfStream.ReadLine()
        ComboBox扫描添加.SelectedIndex = readOfStream.ReadLine()
        ComboBox发射功率.SelectedIndex = readOfStream.ReadLine()
        ComboBoxDTMF.SelectedIndex = readOfStream.ReadLine()
        ComboBox倒频.SelectedIndex = readOfStream.ReadLine()
        ComboBox耳语.SelectedIndex = readOfStream.ReadLine()
        ComboBox差频方向.SelectedIndex = readOfStream.ReadLine()
        TextBox差频值.Text = readOfStream.ReadLine()
        For Rcout = 0 To CHSUM - 1
            ' Clearing the flag for every row stops an empty channel from making the next used
            ' channel take the raw-text branch.
            Rlock = False
            DataGridView1.Item("Column接收频率", Rcout).Value = readOfStream.ReadLine()

            DataGridView1.Item("Column发射频率", Rcout).Value = readOfStream.ReadLine()
            ' A channel counts as unused only when both frequencies are empty. Unused channels
            ' store their remaining lines as raw text, without index lookup.
            If "" = DataGridView1.Item("Column接收频率", Rcout).Value Then
                If "" = DataGridView1.Item("Column发射频率", Rcout).Value Then
                    Rlock = True
                End If
            End If

            If Rlock Then
                ' In this branch every cell takes the line as stored. That matches the writer,
                ' which saves an unused row's cells as their displayed values rather than as
                ' indexes.
                DataGridView1.Item("Column亚音频解码", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column亚音频编码", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column繁忙禁发", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column宽窄带", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column压扩", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column扰频", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column扫描添加", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column发射功率", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("ColumnDTMF", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column倒频", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column耳语", Rcout).Value = readOfStream.ReadLine()
                DataGridView1.Item("Column信道别名", Rcout).Value = readOfStream.ReadLine()
            Else
                ' Used channels store option fields as small integers. These are turned back into
                ' the column's item text.
                DataGridView1.Item("Column亚音频解码", Rcout).Value = readOfStream.ReadLine()
                ' A combo-box column only shows values that are in its Items list. A tone code
                ' read from the file that is not in the list is appended first, so the cell can
                ' display it. Duplicates are not added twice.
                If Column亚音频解码.Items.Contains(DataGridView1.Item("Column亚音频解码", Rcout).Value) Then
                Else
                    ' The new entry goes into the column's shared Items list, not just this cell.
                    ' Every later row, and every later load in this session, sees it as an
                    ' ordinary choice.
                    Column亚音频解码.Items.Add(DataGridView1.Item("Column亚音频解码", Rcout).Value)

                End If

                ' The encode tone follows the same rule as the decode tone: the text is stored as
                ' it is, and any unknown code is appended to the column's list.
                DataGridView1.Item("Column亚音频编码", Rcout).Value = readOfStream.ReadLine()
                If Column亚音频编码.Items.Contains(DataGridView1.Item("Column亚音频编码", Rcout).Value) Then
                Else
                    Column亚音频编码.Items.Add(DataGridView1.Item("Column亚音频编码", Rcout).Value)
                End If
                ' The line is used as an index into the column's Items. A value outside the list
                ' throws, and that is not caught here.
                DataGridView1.Item("Column繁忙禁发", Rcout).Value = Column繁忙禁发.Items(readOfStream.ReadLine())
                ' A line such as "0" picks the first entry of the column's list, and the cell
                ' receives that entry's value. This is the reverse of the writer's IndexOf.
                DataGridView1.Item("Column宽窄带", Rcout).Value = Column宽窄带.Items(readOfStream.ReadLine())
                DataGridView1.Item("Column压扩", Rcout).Value = Column压扩.Items(readOfStream.ReadLine())
                DataGridView1.Item("Column扰频", Rcout).Value = Column扰频.Items(readOfStream.ReadLine())
                DataGridView1.Item("Column扫描添加", Rcout).Value = Column扫描添加.Items(readOfStream.ReadLine())
                DataGridView1.Item("Column发射功率", Rcout).Value = Column发射功率.Items(readOfStream.ReadLine())
                DataGridView1.Item("ColumnDTMF", Rcout).Value = ColumnDTMF.Items(readOfStream.ReadLine())
                DataGridView1.Item("Column倒频", Rcout).Value = Column倒频.Items(readOfStream.ReadLine())
                ' These nine index-based columns must be read in the same order as the writer's
                ' column array. Swapping two here silently swaps their values.
                DataGridView1.Item("Column耳语", Rcout).Value = Column耳语.Items(readOfStream.ReadLine())
                ' The channel alias is free text in both branches. It is always the last of a
                ' channel's 14 lines.
                DataGridView1.Item("Column信道别名", Rcout).Value = readOfStream.ReadLine()
            End If
        Next Rcout
        ' Only the general, audio, calibration, power and battery settings are guarded. The first
        ' failing line silently ends the section. Fields read before it keep their new values, and
        ' later fields keep whatever they held before. A file that ends early also stops here: the
        ' missing fields read as nothing, and the first conversion that cannot accept that throws.
        Try
            ' Errors from the header and channel table reach the caller. From here on, errors are
            ' swallowed, so a short or older file still loads its channels.
            ComboBox自动关机.SelectedIndex = readOfStream.ReadLine()
            ComboBox静噪等级.SelectedIndex = readOfStream.ReadLine()
            ComboBox声控增益.SelectedIndex = readOfStream.ReadLine()
            ComboBox超时禁发.SelectedIndex = readOfStream.ReadLine()
            ComboBox声控延时.SelectedIndex = readOfStream.ReadLine()
            ComboBox优先信道.SelectedIndex = readOfStream.ReadLine()
            ComboBox消除尾音.SelectedIndex = readOfStream.ReadLine()
            ComboBoxPTTID发射.SelectedIndex = readOfStream.ReadLine()
            ' Check boxes expect text that converts to Boolean, such as True or False.
            CheckBox侧音.Checked = readOfStream.ReadLine()
            ' CheckBox lines are the text the writer produced from Checked, that is "True" or
            ' "False". They convert straight back to Boolean.
            CheckBoxDebugMode.Checked = readOfStream.ReadLine()
            CheckBox按键音.Checked = readOfStream.ReadLine()
            CheckBox省电.Checked = readOfStream.ReadLine()
            ComboBox紧急呼叫开关.SelectedIndex = readOfStream.ReadLine()
            ComboBox扫描模式.SelectedIndex = readOfStream.ReadLine()
            CheckBox收音机自动切换.Checked = readOfStream.ReadLine()
            ComboBox键盘锁.SelectedIndex = readOfStream.ReadLine()
            CheckBox显示信道别名.Checked = readOfStream.ReadLine()
            CheckBox显示PTTID.Checked = readOfStream.ReadLine()
            CheckBox键锁定.Checked = readOfStream.ReadLine()
            CheckBox扩频.Checked = readOfStream.ReadLine()
            ComboBox背光灯.SelectedIndex = readOfStream.ReadLine()
            ComboBox工作模式.SelectedIndex = readOfStream.ReadLine()
            ComboBox背光灯模式.SelectedIndex = readOfStream.ReadLine()
            CheckBox启用收音机.Checked = readOfStream.ReadLine()
            ComboBoxCall铃.SelectedIndex = readOfStream.ReadLine()
            ComboBox发射结束音.SelectedIndex = readOfStream.ReadLine()
            ComboBox紧急信道.SelectedIndex = readOfStream.ReadLine()
            ComboBox步进频率.SelectedIndex = readOfStream.ReadLine()
            CheckBox中功率.Checked = readOfStream.ReadLine()
            ComboBox预载波时间.SelectedIndex = readOfStream.ReadLine()
            ComboBox首位DTMF码延时.SelectedIndex = readOfStream.ReadLine()
            ComboBox特殊码延时.SelectedIndex = readOfStream.ReadLine()
            ComboBox数码间隔时间.SelectedIndex = readOfStream.ReadLine()
            ComboBox数码延时时间.SelectedIndex = readOfStream.ReadLine()
            ' Text boxes accept any line. A line that is past the end of the file arrives as
            ' Nothing, which a TextBox shows as empty instead of throwing.
            TextBox开机显示2.Text = readOfStream.ReadLine()
            TextBox开机显示1.Text = readOfStream.ReadLine()
            TextBoxPTTID.Text = readOfStream.ReadLine()
            TextBox电子串号.Text = readOfStream.ReadLine()
            TextBox最大频率范围.Text = readOfStream.ReadLine()
            TextBox最小频率范围.Text = readOfStream.ReadLine()
            ' A value outside the control's Minimum and Maximum throws. Like any other failure in
            ' this block, that skips every field after it.
            NumericUpDownSI_CTRL0.Value = readOfStream.ReadLine()
            ' NumericUpDown.Value is a Decimal, so the line is parsed with the current culture's
            ' number format. This is the same format the writer used when it saved the Decimal as
            ' text.
            NumericUpDownSI_CTRL1.Value = readOfStream.ReadLine()
            NumericUpDownAAF_G.Value = readOfStream.ReadLine()
            NumericUpDownVOC_CTRL.Value = readOfStream.ReadLine()
            NumericUpDownCOMP_T.Value = readOfStream.ReadLine()
            NumericUpDownCOMP_CTRL.Value = readOfStream.ReadLine()
            NumericUpDownFNG_TX.Value = readOfStream.ReadLine()
            NumericUpDownTX_G.Value = readOfStream.ReadLine()
            NumericUpDownFNG_RX.Value = readOfStream.ReadLine()
            NumericUpDown宽带幅度.Value = readOfStream.ReadLine()
            NumericUpDown窄带幅度.Value = readOfStream.ReadLine()
            NumericUpDown_Whish_G.Value = readOfStream.ReadLine()
            ' The reference-crystal text comes just before the two check boxes and the IF text. It
            ' must keep this position between the gain values and the write-password field.
            TextBox参考晶体.Text = readOfStream.ReadLine()
            CheckBox高本振.Checked = readOfStream.ReadLine()
            CheckBoxDCS解码取反.Checked = readOfStream.ReadLine()
            TextBox中频.Text = readOfStream.ReadLine()
            TextBox显示写频密码.Text = readOfStream.ReadLine()
            ' Seven battery thresholds follow, in a fixed order: standby low, standby 1 bar,
            ' standby 2 bars, transmit low, transmit 1 bar, transmit 2 bars, then the top voltage.
            ' The writer uses the same order.
            NumericUpDown待机低电.Value = readOfStream.ReadLine()
            NumericUpDown待机1格.Value = readOfStream.ReadLine()
            NumericUpDown待机2格.Value = readOfStream.ReadLine()
            NumericUpDown发射低电.Value = readOfStream.ReadLine()
            NumericUpDown发射1格.Value = readOfStream.ReadLine()
            NumericUpDown发射2格.Value = readOfStream.ReadLine()
            NumericUpDown最高电压.Value = readOfStream.ReadLine()
            TextBox省电关闭.Text = readOfStream.ReadLine()
            TextBox省电接收.Text = readOfStream.ReadLine()
            TextBox进入省电.Text = readOfStream.ReadLine()
            ' Three frequency texts, then three CTC frequency texts, each as low, middle, high.
            ' They precede the numeric calibration block.
            TextBox低频率.Text = readOfStream.ReadLine()
            TextBox中频率.Text = readOfStream.ReadLine()
            TextBox高频率.Text = readOfStream.ReadLine()
            TextBoxCTC低频率.Text = readOfStream.ReadLine()
            TextBoxCTC中频率.Text = readOfStream.ReadLine()
            TextBoxCTC高频率.Text = readOfStream.ReadLine()
            ' The power table is stored in the order low, high, middle power, not low, middle,
            ' high. Within each power it goes L, M, H. The writer keeps this order, so any
            ' reordering must change both methods together.
            NumericUpDownPowLDaoL.Value = readOfStream.ReadLine()
            NumericUpDownPowLDaoM.Value = readOfStream.ReadLine()
            NumericUpDownPowLDaoH.Value = readOfStream.ReadLine()
            NumericUpDownPowHDaoL.Value = readOfStream.ReadLine()
            NumericUpDownPowHDaoM.Value = readOfStream.ReadLine()
            NumericUpDownPowHDaoH.Value = readOfStream.ReadLine()
            NumericUpDownPowMDaoL.Value = readOfStream.ReadLine()
            NumericUpDownPowMDaoM.Value = readOfStream.ReadLine()
            NumericUpDownPowMDaoH.Value = readOfStream.ReadLine()
            ' Deviation values follow in groups of three (L, M, H): FM first, then CTC in its L, M
            ' and H tables, then DCS. That makes 15 lines in all.
            NumericUpDownFMDevL.Value = readOfStream.ReadLine()
            NumericUpDownFMDevM.Value = readOfStream.ReadLine()
            NumericUpDownFMDevH.Value = readOfStream.ReadLine()
            NumericUpDownCTCLDevL.Value = readOfStream.ReadLine()
            NumericUpDownCTCLDevM.Value = readOfStream.ReadLine()
            NumericUpDownCTCLDevH.Value = readOfStream.ReadLine()
            NumericUpDownCTCMDevL.Value = readOfStream.ReadLine()
            NumericUpDownCTCMDevM.Value = readOfStream.ReadLine()
            NumericUpDownCTCMDevH.Value = readOfStream.ReadLine()
            NumericUpDownCTCHDevL.Value = readOfStream.ReadLine()
            NumericUpDownCTCHDevM.Value = readOfStream.ReadLine()
            NumericUpDownCTCHDevH.Value = readOfStream.ReadLine()
            NumericUpDownDCSDevL.Value = readOfStream.ReadLine()
            NumericUpDownDCSDevM.Value = readOfStream.ReadLine()
            NumericUpDownDCSDevH.Value = readOfStream.ReadLine()
            ' Three LNA values, then the crystal offset, then squelch open/shut pairs for level 1
            ' and level 9, then VOX open/shut pairs for level 1 and level 9.
            NumericUpDownLNAL.Value = readOfStream.ReadLine()
            NumericUpDownLNAM.Value = readOfStream.ReadLine()
            NumericUpDownLNAH.Value = readOfStream.ReadLine()
            NumericUpDown晶体偏差.Value = readOfStream.ReadLine()
            NumericUpDownSQLOpen1.Value = readOfStream.ReadLine()
            NumericUpDownSQLShut1.Value = readOfStream.ReadLine()
            NumericUpDownSQLOpen9.Value = readOfStream.ReadLine()
            NumericUpDownSQLShut9.Value = readOfStream.ReadLine()
            NumericUpDownVOXOpen1.Value = readOfStream.ReadLine()
            NumericUpDownVOXShut1.Value = readOfStream.ReadLine()
            NumericUpDownVOXOpen9.Value = readOfStream.ReadLine()
            NumericUpDownVOXShut9.Value = readOfStream.ReadLine()
            TextBox宽频偏.Text = readOfStream.ReadLine()
            TextBox宽CTC频偏.Text = readOfStream.ReadLine()
            TextBox宽DCS频偏.Text = readOfStream.ReadLine()
            TextBox宽DTMF幅度.Text = readOfStream.ReadLine()
            ' ReadLine without parentheses is the same call in Visual Basic and consumes one line
            ' like the others.
            TextBox宽1750幅度.Text = readOfStream.ReadLine
            TextBox宽4095MHZ频偏.Text = readOfStream.ReadLine()
            TextBox宽4550MHZ频偏.Text = readOfStream.ReadLine()
            TextBox窄频偏.Text = readOfStream.ReadLine()
            TextBox窄CTC频偏.Text = readOfStream.ReadLine()
            TextBox窄DCS频偏.Text = readOfStream.ReadLine()
            TextBox窄DTMF幅度.Text = readOfStream.ReadLine()
            TextBox窄1750幅度.Text = readOfStream.ReadLine()
            TextBox窄4095MHZ频偏.Text = readOfStream.ReadLine()
            ' This is the last field. Any lines after it are never read, so a file with extra
            ' trailing lines still loads.
            TextBox窄4550MHZ频偏.Text = readOfStream.ReadLine()
        Catch ex As Exception

        End Try
        ' The stream is closed on this path whether the settings section completes or is cut short
        ' by an exception.
        readOfStream.Close()

    End Sub

    ''' <summary>
    ''' Writes the screen in the line-per-value layout that ReadLine_Text reads, line for line in
    ''' the same order.
    ''' </summary>
    Public Sub WriteLine_Text(ByVal File_Name As String)

        ' Rcout walks the same CHSUM rows that ReadLine_Text fills. Both methods depend on the one
        ' shared channel count.
        Dim Rcout As Integer = 0
        Dim writeOfStream As System.IO.StreamWriter
        If File_Name = "信道表" Then
            ' This StreamWriter constructor creates the file or overwrites it from the start. Old
            ' content is never appended to.
            writeOfStream = New System.IO.StreamWriter(Application.StartupPath + "\信道表")
        ElseIf File_Name = "语言" Then
            writeOfStream = New System.IO.StreamWriter(Application.StartupPath + "\语言")
        Else
            writeOfStream = New System.IO.StreamWriter(File_Name)
        End If

        If File_Name = "语言" Then
            ' A language file holds a single line, which is the only line ReadLine_Text takes from
            ' it.
            writeOfStream.WriteLine(Language)
            writeOfStream.Close()
            Exit Sub
        End If

        ' The 15 header lines are written in the reader's order. Frequencies and tone fields are
        ' text, and the option boxes are their SelectedIndex.
        writeOfStream.WriteLine(TextBox接收频率.Text)
        writeOfStream.WriteLine(TextBox发射频率.Text)
        writeOfStream.WriteLine(ComboBox亚音频解码.Text)
        writeOfStream.WriteLine(ComboBox亚音频编码.Text)
        ' SelectedIndex is written as an integer. A box with no selection writes -1, which the
        ' reader turns back into no selection.
        writeOfStream.WriteLine(ComboBox繁忙禁发.SelectedIndex)
        writeOfStream.WriteLine(ComboBox宽窄带.SelectedIndex)
        writeOfStream.WriteLine(ComboBoxCompanding.SelectedIndex)
        writeOfStream.WriteLine(ComboBoxSCR.SelectedIndex)
        writeOfStream.WriteLine(ComboBox扫描添加.SelectedIndex)
        writeOfStream.WriteLine(ComboBox发射功率.SelectedIndex)
        writeOfStream.WriteLine(ComboBoxDTMF.SelectedIndex)
        writeOfStream.WriteLine(ComboBox倒频.SelectedIndex)
        writeOfStream.WriteLine(ComboBox耳语.SelectedIndex)
        writeOfStream.WriteLine(ComboBox差频方向.SelectedIndex)
        writeOfStream.WriteLine(TextBox差频值.Text)
        For Rcout = 0 To CHSUM - 1
            ' WriteLine of an Object writes its text form. A cell holding Nothing writes an empty
            ' line, which is what marks a channel as unused when the file is read back.
            writeOfStream.WriteLine(DataGridView1.Item("Column接收频率", Rcout).Value)
            writeOfStream.WriteLine(DataGridView1.Item("Column发射频率", Rcout).Value)
            ' An unused channel keeps its cells as they are; a used one stores the list cells as
            ' their index in the column's Items.
            If "" = DataGridView1.Item("Column接收频率", Rcout).Value And "" = DataGridView1.Item("Column发射频率", Rcout).Value Then
                ' These 12 names follow the reader's raw-text branch in order, giving 14 lines per
                ' channel including the two frequencies.
                For Each Column_Name As String In {"Column亚音频解码", "Column亚音频编码", "Column繁忙禁发", "Column宽窄带", "Column压扩", "Column扰频", "Column扫描添加", "Column发射功率", "ColumnDTMF", "Column倒频", "Column耳语", "Column信道别名"}
                    writeOfStream.WriteLine(DataGridView1.Item(Column_Name, Rcout).Value)
                Next
            Else
                ' Tone cells are saved as their text, not as an index. A code that is not in the
                ' column's list can still be written, and the reader adds it back.
                writeOfStream.WriteLine(DataGridView1.Item("Column亚音频解码", Rcout).Value)
                writeOfStream.WriteLine(DataGridView1.Item("Column亚音频编码", Rcout).Value)
                ' The array order must match the reader's index-lookup lines. IndexOf returns -1
                ' when a cell's value is not in the column's Items, and that -1 is written as it
                ' is.
                For Each Column_Item As DataGridViewComboBoxColumn In {Column繁忙禁发, Column宽窄带, Column压扩, Column扰频, Column扫描添加, Column发射功率, ColumnDTMF, Column倒频, Column耳语}
                    ' The column's Index selects the cell by its position in the grid, so each
                    ' combo column reads the cell it owns.
                    writeOfStream.WriteLine(Column_Item.Items.IndexOf(DataGridView1.Item(Column_Item.Index, Rcout).Value))
                Next
                writeOfStream.WriteLine(DataGridView1.Item("Column信道别名", Rcout).Value)
            End If
        Next Rcout
        ' The settings block mirrors the reader's Try block line for line. Because the reader
        ' swallows errors there, a mismatch shows up as misplaced values or skipped fields, not as
        ' an exception.
        writeOfStream.WriteLine(ComboBox自动关机.SelectedIndex)
        writeOfStream.WriteLine(ComboBox静噪等级.SelectedIndex)
        writeOfStream.WriteLine(ComboBox声控增益.SelectedIndex)
        writeOfStream.WriteLine(ComboBox超时禁发.SelectedIndex)
        writeOfStream.WriteLine(ComboBox声控延时.SelectedIndex)
        writeOfStream.WriteLine(ComboBox优先信道.SelectedIndex)
        writeOfStream.WriteLine(ComboBox消除尾音.SelectedIndex)
        writeOfStream.WriteLine(ComboBoxPTTID发射.SelectedIndex)
        ' Checked is written as "True" or "False", which the reader converts back to Boolean.
        writeOfStream.WriteLine(CheckBox侧音.Checked)
        writeOfStream.WriteLine(CheckBoxDebugMode.Checked)
        writeOfStream.WriteLine(CheckBox按键音.Checked)
        writeOfStream.WriteLine(CheckBox省电.Checked)
        writeOfStream.WriteLine(ComboBox紧急呼叫开关.SelectedIndex)
        writeOfStream.WriteLine(ComboBox扫描模式.SelectedIndex)
        writeOfStream.WriteLine(CheckBox收音机自动切换.Checked)
        writeOfStream.WriteLine(ComboBox键盘锁.SelectedIndex)
        writeOfStream.WriteLine(CheckBox显示信道别名.Checked)
        writeOfStream.WriteLine(CheckBox显示PTTID.Checked)
        writeOfStream.WriteLine(CheckBox键锁定.Checked)
        writeOfStream.WriteLine(CheckBox扩频.Checked)
        writeOfStream.WriteLine(ComboBox背光灯.SelectedIndex)
        writeOfStream.WriteLine(ComboBox工作模式.SelectedIndex)
        writeOfStream.WriteLine(ComboBox背光灯模式.SelectedIndex)
        writeOfStream.WriteLine(CheckBox启用收音机.Checked)
        writeOfStream.WriteLine(ComboBoxCall铃.SelectedIndex)
        writeOfStream.WriteLine(ComboBox发射结束音.SelectedIndex)
        writeOfStream.WriteLine(ComboBox紧急信道.SelectedIndex)
        writeOfStream.WriteLine(ComboBox步进频率.SelectedIndex)
        writeOfStream.WriteLine(CheckBox中功率.Checked)
        writeOfStream.WriteLine(ComboBox预载波时间.SelectedIndex)
        writeOfStream.WriteLine(ComboBox首位DTMF码延时.SelectedIndex)
        writeOfStream.WriteLine(ComboBox特殊码延时.SelectedIndex)
        writeOfStream.WriteLine(ComboBox数码间隔时间.SelectedIndex)
        writeOfStream.WriteLine(ComboBox数码延时时间.SelectedIndex)
        writeOfStream.WriteLine(TextBox开机显示2.Text)
        writeOfStream.WriteLine(TextBox开机显示1.Text)
        writeOfStream.WriteLine(TextBoxPTTID.Text)
        writeOfStream.WriteLine(TextBox电子串号.Text)
        writeOfStream.WriteLine(TextBox最大频率范围.Text)
        writeOfStream.WriteLine(TextBox最小频率范围.Text)
        ' Each Decimal is written in the current culture's number format. The reader parses it
        ' back the same way.
        writeOfStream.WriteLine(NumericUpDownSI_CTRL0.Value)
        writeOfStream.WriteLine(NumericUpDownSI_CTRL1.Value)
        writeOfStream.WriteLine(NumericUpDownAAF_G.Value)
        writeOfStream.WriteLine(NumericUpDownVOC_CTRL.Value)
        writeOfStream.WriteLine(NumericUpDownCOMP_T.Value)
        writeOfStream.WriteLine(NumericUpDownCOMP_CTRL.Value)
        writeOfStream.WriteLine(NumericUpDownFNG_TX.Value)
        writeOfStream.WriteLine(NumericUpDownTX_G.Value)
        writeOfStream.WriteLine(NumericUpDownFNG_RX.Value)
        writeOfStream.WriteLine(NumericUpDown宽带幅度.Value)
        writeOfStream.WriteLine(NumericUpDown窄带幅度.Value)
        writeOfStream.WriteLine(NumericUpDown_Whish_G.Value)
        writeOfStream.WriteLine(TextBox参考晶体.Text)
        writeOfStream.WriteLine(CheckBox高本振.Checked)
        writeOfStream.WriteLine(CheckBoxDCS解码取反.Checked)
        writeOfStream.WriteLine(TextBox中频.Text)
        writeOfStream.WriteLine(TextBox显示写频密码.Text)
        writeOfStream.WriteLine(NumericUpDown待机低电.Value)
        writeOfStream.WriteLine(NumericUpDown待机1格.Value)
        writeOfStream.WriteLine(NumericUpDown待机2格.Value)
        writeOfStream.WriteLine(NumericUpDown发射低电.Value)
        writeOfStream.WriteLine(NumericUpDown发射1格.Value)
        writeOfStream.WriteLine(NumericUpDown发射2格.Value)
        writeOfStream.WriteLine(NumericUpDown最高电压.Value)
        writeOfStream.WriteLine(TextBox省电关闭.Text)
        writeOfStream.WriteLine(TextBox省电接收.Text)
        writeOfStream.WriteLine(TextBox进入省电.Text)
        writeOfStream.WriteLine(TextBox低频率.Text)
        writeOfStream.WriteLine(TextBox中频率.Text)
        writeOfStream.WriteLine(TextBox高频率.Text)
        writeOfStream.WriteLine(TextBoxCTC低频率.Text)
        writeOfStream.WriteLine(TextBoxCTC中频率.Text)
        writeOfStream.WriteLine(TextBoxCTC高频率.Text)
        ' The order is low, high, middle power, which matches the reader.
        writeOfStream.WriteLine(NumericUpDownPowLDaoL.Value)
        writeOfStream.WriteLine(NumericUpDownPowLDaoM.Value)
        writeOfStream.WriteLine(NumericUpDownPowLDaoH.Value)
        writeOfStream.WriteLine(NumericUpDownPowHDaoL.Value)
        writeOfStream.WriteLine(NumericUpDownPowHDaoM.Value)
        writeOfStream.WriteLine(NumericUpDownPowHDaoH.Value)
        writeOfStream.WriteLine(NumericUpDownPowMDaoL.Value)
        writeOfStream.WriteLine(NumericUpDownPowMDaoM.Value)
        writeOfStream.WriteLine(NumericUpDownPowMDaoH.Value)
        writeOfStream.WriteLine(NumericUpDownFMDevL.Value)
        writeOfStream.WriteLine(NumericUpDownFMDevM.Value)
        writeOfStream.WriteLine(NumericUpDownFMDevH.Value)
        writeOfStream.WriteLine(NumericUpDownCTCLDevL.Value)
        writeOfStream.WriteLine(NumericUpDownCTCLDevM.Value)
        writeOfStream.WriteLine(NumericUpDownCTCLDevH.Value)
        writeOfStream.WriteLine(NumericUpDownCTCMDevL.Value)
        writeOfStream.WriteLine(NumericUpDownCTCMDevM.Value)
        writeOfStream.WriteLine(NumericUpDownCTCMDevH.Value)
        writeOfStream.WriteLine(NumericUpDownCTCHDevL.Value)
        writeOfStream.WriteLine(NumericUpDownCTCHDevM.Value)
        writeOfStream.WriteLine(NumericUpDownCTCHDevH.Value)
        writeOfStream.WriteLine(NumericUpDownDCSDevL.Value)
        writeOfStream.WriteLine(NumericUpDownDCSDevM.Value)
        writeOfStream.WriteLine(NumericUpDownDCSDevH.Value)
        writeOfStream.WriteLine(NumericUpDownLNAL.Value)
        writeOfStream.WriteLine(NumericUpDownLNAM.Value)
        writeOfStream.WriteLine(NumericUpDownLNAH.Value)
        writeOfStream.WriteLine(NumericUpDown晶体偏差.Value)
        writeOfStream.WriteLine(NumericUpDownSQLOpen1.Value)
        writeOfStream.WriteLine(NumericUpDownSQLShut1.Value)
        writeOfStream.WriteLine(NumericUpDownSQLOpen9.Value)
        writeOfStream.WriteLine(NumericUpDownSQLShut9.Value)
        writeOfStream.WriteLine(NumericUpDownVOXOpen1.Value)
        writeOfStream.WriteLine(NumericUpDownVOXShut1.Value)
        writeOfStream.WriteLine(NumericUpDownVOXOpen9.Value)
        writeOfStream.WriteLine(NumericUpDownVOXShut9.Value)
        writeOfStream.WriteLine(TextBox宽频偏.Text)
        writeOfStream.WriteLine(TextBox宽CTC频偏.Text)
        writeOfStream.WriteLine(TextBox宽DCS频偏.Text)
        writeOfStream.WriteLine(TextBox宽DTMF幅度.Text)
        writeOfStream.WriteLine(TextBox宽1750幅度.Text)
        writeOfStream.WriteLine(TextBox宽4095MHZ频偏.Text)
        writeOfStream.WriteLine(TextBox宽4550MHZ频偏.Text)
        writeOfStream.WriteLine(TextBox窄频偏.Text)
        writeOfStream.WriteLine(TextBox窄CTC频偏.Text)
        writeOfStream.WriteLine(TextBox窄DCS频偏.Text)
        writeOfStream.WriteLine(TextBox窄DTMF幅度.Text)
        writeOfStream.WriteLine(TextBox窄1750幅度.Text)
        writeOfStream.WriteLine(TextBox窄4095MHZ频偏.Text)
        writeOfStream.WriteLine(TextBox窄4550MHZ频偏.Text)
        ' Close flushes the writer's buffer. Lines written before it reach the file only when this
        ' runs.
        writeOfStream.Close()

    End Sub

End Class
