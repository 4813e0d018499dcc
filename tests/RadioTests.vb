Imports System.IO

''' <summary>
''' The radio jobs, against the radio stand-in that tests/run brings up on /dev/ttyUSB0.
''' </summary>
Public Class RadioTests
    Private ReadOnly Image As String = If(Environment.GetEnvironmentVariable("RADIO_IMAGE"), "/tmp/radio.img")

    ''' <summary>
    ''' Lists the given ports, picks the first, and applies it as the menu does; no password.
    ''' </summary>
    Private Sub UsePorts(ByVal ParamArray Ports() As String)
        Main.COMToolStripMenuItem.Items.Clear()
        Main.COMToolStripMenuItem.Items.AddRange(Ports)
        Main.COMToolStripMenuItem.SelectedIndex = 0
        COM_SelectIndex = 0
        Raise(Main.COMToolStripMenuItem, "MouseLeave")
        Main.TextBox写频密码.Text = ""
        Main.TextBox确认新密码.Text = ""
    End Sub

    ''' <summary>
    ''' Runs work, starting the transfer of each read or write dialog it opens (the dialog's Button1
    ''' stays disabled until the transfer ends).
    ''' </summary>
    Private Sub Transfer(ByVal work As Action)
        Run(work, Sub(d)
                      If d.Controls("Button1").Enabled Then DirectCast(d.Controls("Button1"), Button).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>
    ''' The stand-in's memory: the image the screen gives, as Channel_Data_Write builds it.
    ''' </summary>
    Private Function Built() As Byte()
        Main.Channel_Data_Write()
        Return Channel_Data_Byte.Take(C_DataTABSum).ToArray()
    End Function

    ''' <summary>
    ''' The stand-in saves on close, just after the dialog closes.
    ''' </summary>
    Private Function Saved(ByVal Address As Integer, ByVal Expected() As Byte) As Boolean
        For i As Integer = 1 To 40
            If File.ReadAllBytes(Image).Skip(Address).Take(Expected.Length).SequenceEqual(Expected) Then Return True
            Threading.Thread.Sleep(50)
        Next
        Return False
    End Function

    Private Sub TwoChannels()
        Main.新建NToolStripMenuItem.PerformClick()
        With Main.DataGridView1
            .Item(0, 0).Value = "145.01250" : .Item(1, 0).Value = "145.61250"
            .Item(0, 3).Value = "438.50000" : .Item(1, 3).Value = "438.50000"
            For Each Row As Integer In {0, 3}
                For Column As Integer = 2 To .ColumnCount - 2
                    .Item(Column, Row).Value = DirectCast(.Columns(Column), DataGridViewComboBoxColumn).Items(0)
                Next
                .Item("Column信道别名", Row).Value = "CH" & Row
            Next
        End With
        Main.ComboBox静噪等级.SelectedIndex = 2
        Main.TextBox开机显示1.Text = "ABC123"
        Main.TextBox差频值.Text = "000.60000"
    End Sub

    ''' <summary>
    ''' A stand-in holding two channels and some settings shows on the screen.
    ''' </summary>
    <Fact>
    Sub Read_ShowsTheRadiosChannelsAndSettings()
        Transfer(Sub()
                     UsePorts("/dev/ttyUSB0")
                     TwoChannels()
                     File.WriteAllBytes(Image, Built())
                     Main.新建NToolStripMenuItem.PerformClick()
                     Main.ToolStripButton5.PerformClick()
                     With Main.DataGridView1
                         Assert.Equal("145.01250", .Item(0, 0).Value)
                         Assert.Equal("145.61250", .Item(1, 0).Value)
                         Assert.Equal("CH0", .Item("Column信道别名", 0).Value)
                         Assert.Equal("438.50000", .Item(0, 3).Value)
                         Assert.Equal("", .Item(0, 1).Value)
                     End With
                     Assert.Equal(2, Main.ComboBox静噪等级.SelectedIndex)
                     Assert.Equal("ABC123", Main.TextBox开机显示1.Text)
                     Assert.Equal("000.60000", Main.TextBox差频值.Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' The screen's channels land in the radio, and a read gives them back.
    ''' </summary>
    <Fact>
    Sub Write_PutsTheChannelsInTheRadio()
        Transfer(Sub()
                     UsePorts("/dev/ttyUSB0")
                     File.WriteAllBytes(Image, Enumerable.Repeat(CByte(&HFF), C_DataTABSum).ToArray())
                     TwoChannels()
                     Main.写频WToolStripMenuItem.PerformClick()
                     Assert.True(Saved(3392, {&H14, &H50, &H12, &H50, &H14, &H56, &H12, &H50}))
                     Main.新建NToolStripMenuItem.PerformClick()
                     Main.读频RToolStripMenuItem.PerformClick()
                     Assert.Equal("145.61250", Main.DataGridView1.Item(1, 0).Value)
                     Assert.Equal("438.50000", Main.DataGridView1.Item(0, 3).Value)
                 End Sub)
    End Sub

    ''' <summary>
    ''' A calibration value written by Button3 comes back by Button2.
    ''' </summary>
    <Fact>
    Sub EngineeringWriteThenRead_KeepsTheCalibration()
        Transfer(Sub()
                     UsePorts("/dev/ttyUSB0")
                     File.WriteAllBytes(Image, Enumerable.Repeat(CByte(&HFF), C_DataTABSum).ToArray())
                     Main.TabControl1.SelectedTab = Main.TabPage3
                     Main.TextBox密码.Text = "771081"
                     Main.Button1.PerformClick()
                     Main.NumericUpDownLNAL.Value = 77
                     Main.TextBox中频.Text = "021.45000"
                     Main.Button3.PerformClick()
                     Assert.True(Saved(&H160, {77}))
                     Main.NumericUpDownLNAL.Value = 0
                     Main.TextBox中频.Text = ""
                     Main.Button2.PerformClick()
                     Assert.Equal(77, Main.NumericUpDownLNAL.Value)
                     Assert.Equal("021.45000", Main.TextBox中频.Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' F8, with its box checked and the engineering box shown, writes every block by
    ''' itself.
    ''' </summary>
    <Fact>
    Sub F8_WritesTheWholeRadio()
        Run(Sub()
                UsePorts("/dev/ttyUSB0")
                Dim Blank() As Byte = Enumerable.Repeat(CByte(&H11), C_DataTABSum).ToArray()
                Blank(C_PasswordAddress) = &HFF : Blank(C_PasswordAddress + 1) = &HFF : Blank(C_PasswordAddress + 2) = &HFF
                File.WriteAllBytes(Image, Blank)
                Main.TabControl1.SelectedTab = Main.TabPage3
                Main.TextBox密码.Text = "771081"
                Main.Button1.PerformClick()
                Main.CheckBox整机快捷键.Checked = True
                Raise(Main, "KeyDown", New KeyEventArgs(Keys.F8))
                Assert.True(Saved(0, Channel_Data_Byte.Take(&H2000).ToArray()))
                Main.CheckBox整机快捷键.Checked = False
            End Sub)
    End Sub

    ''' <summary>
    ''' A new password is stored; a write with the old one is refused; a read shows it.
    ''' </summary>
    <Fact>
    Sub PasswordChange_RefusesTheOldOneAndReadsBack()
        Transfer(Sub()
                     UsePorts("/dev/ttyUSB0")
                     File.WriteAllBytes(Image, Enumerable.Repeat(CByte(&H33), C_DataTABSum).ToArray())
                     Main.TabControl1.SelectedTab = Main.TabPage3
                     Main.TextBox写频密码.Text = "333"
                     Main.TextBox确认新密码.Text = "888"
                     Main.Button密码修改.PerformClick()
                     Assert.True(Saved(&HA0, {&H33, &H33, &H33, &H33, &H33, &H33, &H33, &H33, &H33, &H33, &H33, &H33, &H38, &H38, &H38, &H33}))

                     Main.写频WToolStripMenuItem.PerformClick()
                     Assert.Single(Messages)

                     Main.TextBox写频密码.Text = ""
                     Main.TextBox确认新密码.Text = ""
                     Main.Button读密码.PerformClick()
                     Assert.StartsWith("888", Main.TextBox显示写频密码.Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' A refreshed list keeps the chosen port; with no answer, or a port that will not
    ''' open, the next port is tried; with none answering the transfer stops with its message.
    ''' </summary>
    <Fact>
    Sub NoAnswer_TriesTheNextPortThenGivesUp()
        Transfer(Sub()
                     UsePorts({"/dev/ttyGONE"}.Concat(IO.Ports.SerialPort.GetPortNames()).ToArray())
                     Main.COMToolStripMenuItem.SelectedItem = "/dev/ttyUSB0"
                     Main.COMToolStripMenuItem.PerformClick()
                     Assert.Equal("/dev/ttyUSB0", Main.COMToolStripMenuItem.SelectedItem)
                     Assert.Equal(Main.COMToolStripMenuItem.SelectedIndex, CInt(COM_SelectIndex))

                     TwoChannels()
                     File.WriteAllBytes(Image, Built())
                     Main.新建NToolStripMenuItem.PerformClick()
                     UsePorts("/dev/ttyUSB1", "/dev/ttyGONE", "/dev/ttyUSB0")
                     Main.读频RToolStripMenuItem.PerformClick()
                     Assert.Equal("/dev/ttyUSB0", Main.ToolStripStatusLabel端口.Text)
                     Assert.Equal("145.01250", Main.DataGridView1.Item(0, 0).Value)
                     Assert.Empty(Messages)

                     UsePorts("/dev/ttyUSB1")
                     Main.读频RToolStripMenuItem.PerformClick()
                     Assert.Single(Messages)
                     Assert.StartsWith("Transmission interruption", Messages(0))
                 End Sub)
    End Sub

End Class
