Imports System.IO

Public Class ScreenTests

    ''' <summary>
    ''' Types text into a grid cell and ends the edit, as a user does.
    ''' </summary>
    Private Sub Enter(ByVal Row As Integer, ByVal Column As Integer, ByVal Text As String)
        With Main.DataGridView1
            .CurrentCell = .Item(Column, Row)
            .BeginEdit(True)
            .EditingControl.Text = Text
            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' Each flag switches captions and lists, rewrites 语言, and keeps the channels.
    ''' </summary>
    <Fact>
    Sub SwitchLanguage_ChangesTextsAndKeepsTheChannels()
        Dim 语言 As String = Path.Combine(Application.StartupPath, "语言")
        Run(Sub()
                Main.新建NToolStripMenuItem.PerformClick()
                Enter(2, 0, "145.013")
                Main.ToolStripLabel1.PerformClick()
                Assert.Equal("信道", Main.TabPage1.Text)
                Assert.Equal("低", Main.ComboBox发射功率.Items(0))
                Assert.Equal("高", Main.DataGridView1.Item("Column发射功率", 2).Value)
                Assert.Equal("zh-CHS", File.ReadAllLines(语言)(0))

                Main.ToolStripLabel2.PerformClick()
                Assert.Equal("Channels", Main.TabPage1.Text)
                Assert.Equal("Low", Main.ComboBox发射功率.Items(0))
                Assert.Equal("High", Main.DataGridView1.Item("Column发射功率", 2).Value)
                Assert.Equal("145.01250", Main.DataGridView1.Item(0, 2).Value)
                Assert.Equal("en", File.ReadAllLines(语言)(0))
            End Sub)
    End Sub

    ''' <summary>
    ''' 新建 puts the defaults back and blanks every channel.
    ''' </summary>
    <Fact>
    Sub New_ResetsSettingsAndBlanksChannels()
        Run(Sub()
                Main.DataGridView1.Item(0, 198).Value = "430.00000"
                Main.ComboBox静噪等级.SelectedIndex = 1
                Main.ToolStripButton1.PerformClick()
                Assert.Equal("", Main.DataGridView1.Item(0, 198).Value)
                Assert.Equal(5, Main.ComboBox静噪等级.SelectedIndex)
            End Sub)
    End Sub

    ''' <summary>
    ''' An RX entry is snapped to the grid and fills the row; an out-of-range one is
    ''' refused with a message and the row is cleared.
    ''' </summary>
    <Fact>
    Sub EnterChannel_SnapsOrRefusesTheFrequency()
        Run(Sub()
                Main.新建NToolStripMenuItem.PerformClick()
                Enter(4, 0, "145.013")
                With Main.DataGridView1
                    Assert.Equal("145.01250", .Item(0, 4).Value)
                    Assert.Equal("145.01250", .Item(1, 4).Value)
                    Assert.Equal(Main.Column亚音频解码.Items(0), .Item(2, 4).Value)
                    Assert.Equal(Main.Column发射功率.Items(1), .Item("Column发射功率", 4).Value)
                    Assert.Equal("CH.005", .Item("Column信道别名", 4).Value)
                    Assert.Empty(Messages)

                    Enter(5, 0, "700")
                    Assert.Single(Messages)
                    Assert.Equal("", .Item(0, 5).Value)
                    Assert.Equal("", .Item("Column信道别名", 5).Value)
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' Channel entry's rules: a typed DCS code joins both tone lists and the encode cell follows the
    ''' decode; a typed whole-number tone goes into the image; the alias takes only the radio's
    ''' characters, letters in either case, with one message an edit.
    ''' </summary>
    <Fact>
    Sub EnterChannel_TypedToneAndAliasKeys()
        Run(Sub()
                Main.新建NToolStripMenuItem.PerformClick()
                Dim Pressed = "Ab#,".Select(Function(k) New KeyPressEventArgs(k)).ToList()
                Enter(6, 0, "438.5")
                Enter(6, 2, "D023N")
                With Main.DataGridView1
                    Assert.Equal("D023N", .Item(2, 6).Value)
                    Assert.Equal("D023N", .Item(3, 6).Value)
                    Assert.True(Main.Column亚音频编码.Items.Contains("D023N"))
                    Enter(6, 3, "67")
                    Main.Channel_Data_Write()
                    Assert.Equal({&H6, &H70}, Channel_Data_Byte.Skip(3392 + 6 * 16 + 10).Take(2).ToArray())

                    .CurrentCell = .Item("Column信道别名", 6)
                    .BeginEdit(True)
                    Pressed.ForEach(Sub(k) Raise(.EditingControl, "KeyPress", k))
                    .CancelEdit()
                End With
                Assert.Equal({False, False, False, True}, Pressed.Select(Function(k) k.Handled).ToArray())
                Assert.Single(Messages)
            End Sub)
    End Sub

    ''' <summary>
    ''' The VFO keeps the offset direction and value in step with TX; an offset that takes
    ''' TX out of range drops back to simplex.
    ''' </summary>
    <Fact>
    Sub VfoOffset_PlusMovesTransmit()
        Run(Sub()
                Main.新建NToolStripMenuItem.PerformClick()
                Main.TextBox接收频率.Text = "145"
                Raise(Main.TextBox接收频率, "LostFocus")
                Assert.Equal("145.00000", Main.TextBox接收频率.Text)
                Main.TextBox差频值.Text = "0.6"
                Raise(Main.TextBox差频值, "LostFocus")
                Assert.Equal("000.60000", Main.TextBox差频值.Text)
                Main.ComboBox差频方向.SelectedIndex = 1
                Raise(Main.ComboBox差频方向, "LostFocus")
                Assert.Equal("145.60000", Main.TextBox发射频率.Text)

                Main.ComboBox差频方向.SelectedIndex = 2
                Main.TextBox差频值.Text = "100"
                Raise(Main.TextBox差频值, "LostFocus")
                Assert.Equal("145.00000", Main.TextBox发射频率.Text)
                Assert.Equal("000.00000", Main.TextBox差频值.Text)
                Assert.Equal(0, Main.ComboBox差频方向.SelectedIndex)
            End Sub)
    End Sub

    ''' <summary>
    ''' The right code shows the engineering box, a wrong one hides it.
    ''' </summary>
    <Fact>
    Sub Unlock_RightCodeShowsWrongCodeHides()
        Run(Sub()
                Main.TabControl1.SelectedTab = Main.TabPage3
                Main.TextBox密码.Text = "771081"
                Main.Button1.PerformClick()
                Assert.True(Main.GroupBox7.Visible)
                Main.TextBox密码.Text = "123456"
                Main.Button1.PerformClick()
                Assert.False(Main.GroupBox7.Visible)
                Assert.Equal(2, Messages.Count)
            End Sub)
    End Sub

End Class
