Imports System.IO

Public Class FileTests

    ''' <summary>
    ''' Everything a .dac file holds, as shown: every grid cell and every field's value.
    ''' </summary>
    Private Function Shown() As List(Of String)
        ' Grid cells come first, row by row and column by column, so a value moved to another cell
        ' changes the list.
        Dim Values As New List(Of String)
        For Each Row As DataGridViewRow In Main.DataGridView1.Rows
            For Each Cell As DataGridViewCell In Row.Cells
                Values.Add(CStr(Cell.Value))
            Next
        Next
        ' A stack walk from Main and TabPage4 reaches nested controls; the order only has to match
        ' between calls, since Assert.Equal compares the lists in order.
        Dim Fields As New Stack(Of Control)({Main, Main.TabPage4})
        While Fields.Count > 0
            Dim c As Control = Fields.Pop()
            For Each Child As Control In c.Controls
                Fields.Push(Child)
            Next
            ' Each field is stored as "Name=value", so two fields holding the same value still
            ' count separately.
            If TypeOf c Is CheckBox Then Values.Add(c.Name & "=" & DirectCast(c, CheckBox).Checked)
            If TypeOf c Is NumericUpDown Then Values.Add(c.Name & "=" & DirectCast(c, NumericUpDown).Value)
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then Values.Add(c.Name & "=" & c.Text)
        End While
        Return Values
    End Function

    ''' <summary>
    ''' A screen saved, cleared by 新建 and opened again comes back the same.
    ''' </summary>
    <Fact>
    Sub Save_New_Open_GivesTheScreenBack()
        Dim Dac As String = Path.GetTempFileName()
        Run(Sub()
                Main.新建NToolStripMenuItem.PerformClick()
                With Main.DataGridView1
                    .Item(0, 0).Value = "145.01250"
                    .Item(1, 0).Value = "145.61250"
                    .Item(2, 0).Value = "88.5"
                    .Item(3, 0).Value = "D023N"
                    ' Row 0 takes the second choice of each list column after the tone columns;
                    ' the alias is set by its column name.
                    For Column As Integer = 4 To .ColumnCount - 2
                        .Item(Column, 0).Value = DirectCast(.Columns(Column), DataGridViewComboBoxColumn).Items(1)
                    Next
                    .Item("Column信道别名", 0).Value = "HOME"
                    .Item(0, 7).Value = "438.50000"
                    .Item(1, 7).Value = "438.50000"
                    ' Row 7 takes the first choice of every list column from column 2 on, tone
                    ' columns included.
                    For Column As Integer = 2 To .ColumnCount - 2
                        .Item(Column, 7).Value = DirectCast(.Columns(Column), DataGridViewComboBoxColumn).Items(0)
                    Next
                    .Item("Column信道别名", 7).Value = "CH.008"
                End With
                ' The typed DCS code is added to both tone lists, since a combo box cell is
                ' expected to hold a value from its column's list.
                Main.Column亚音频解码.Items.Add("D023N")
                Main.Column亚音频编码.Items.Add("D023N")
                Main.ComboBox静噪等级.SelectedIndex = 3
                Main.CheckBox按键音.Checked = False
                Main.TextBoxPTTID.Text = "12AB"
                Main.TextBox差频值.Text = "000.60000"
                Main.NumericUpDownLNAL.Value = 9
                Main.TextBox窄4550MHZ频偏.Text = "77"
                ' The snapshot is taken before saving, so the test compares the screen it started
                ' with against the reopened screen.
                Dim Saved As List(Of String) = Shown()

                Main.WriteLine_Text(Dac)
                Main.新建NToolStripMenuItem.PerformClick()
                ' These checks show that 新建 really cleared the screen, so a matching reload is not
                ' just the old values left in place.
                Assert.Equal("", Main.DataGridView1.Item(0, 0).Value)
                Assert.Equal(5, Main.ComboBox静噪等级.SelectedIndex)
                Main.ReadLine_Text(Dac)
                Assert.Equal(Saved, Shown())
            End Sub)
        File.Delete(Dac)
    End Sub

    ''' <summary>
    ''' A file cut short in the settings block keeps the fields read before the cut.
    ''' </summary>
    <Fact>
    Sub Open_FileCutShort_KeepsTheFieldsBeforeTheCut()
        Dim Dac As String = Path.GetTempFileName()
        Run(Sub()
                Main.新建NToolStripMenuItem.PerformClick()
                Main.ComboBox自动关机.SelectedIndex = 2
                Main.ComboBox静噪等级.SelectedIndex = 7
                Main.WriteLine_Text(Dac)
                ' 15 header lines and 14 a channel, then the settings block.
                File.WriteAllLines(Dac, File.ReadAllLines(Dac).Take(15 + 199 * 14 + 2))
                Main.新建NToolStripMenuItem.PerformClick()
                Main.ReadLine_Text(Dac)
                Assert.Equal(2, Main.ComboBox自动关机.SelectedIndex)
                Assert.Equal(7, Main.ComboBox静噪等级.SelectedIndex)
            End Sub)
        File.Delete(Dac)
    End Sub

End Class
