''' <summary>
''' Drives Form1 through the shared UI thread in Ui. The first test clicks 退出, waits for that thread
''' to end, and then lets the next Run start a new thread, whose default Form1 is checked for its
''' starting state. The second test opens 关于 and collects the dialog's control texts through
''' onDialog.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' 退出 ends the program; a new start loads the main window with its defaults.
    ''' </summary>
    <Fact>
    Sub Exit_ThenStart_LoadsTheDefaults()
        ' Captured on the UI thread, so the instance can still be checked after that thread ends.
        Dim Old As Form1 = Nothing
        Run(Sub()
                Old = Main
                Main.退出XToolStripMenuItem.PerformClick()
            End Sub)
        ' Ended joins the UI thread for up to ten seconds.
        Assert.True(Ended())
        Assert.True(Old.IsDisposed)

        ' The old thread is dead, so Run starts a new one with a new default Form1.
        Run(Sub()
                Assert.NotSame(Old, Main)
                Assert.Equal(199, Main.DataGridView1.RowCount)
                Assert.Equal(5, Main.ComboBox静噪等级.SelectedIndex)
                Assert.Equal(2, Main.ComboBox步进频率.SelectedIndex)
                Assert.Equal("RT-741", Main.TextBox开机显示2.Text)
                Assert.True(Main.CheckBox扩频.Checked)
                Assert.NotEmpty(Main.COMToolStripMenuItem.Items)
                Assert.Equal(Main.COMToolStripMenuItem.Text, Main.ToolStripStatusLabel端口.Text)
                Assert.DoesNotContain(Main.TabPage4, Main.TabControl1.TabPages.Cast(Of TabPage))
                Assert.False(Main.GroupBox7.Visible)
            End Sub)
    End Sub

    ''' <summary>
    ''' 关于 shows the program's name and version.
    ''' </summary>
    <Fact>
    Sub About_ShowsNameAndVersion()
        Dim Texts As String = ""
        Run(Sub() Main.关于TCToolStripMenuItem.PerformClick(),
            Sub(d)
                ' onDialog runs at each 50 ms tick while the dialog is visible, so the texts are
                ' read before the dialog is closed.
                Texts = String.Join(" ", d.Controls.Cast(Of Control).Select(Function(c) c.Text))
                d.Close()
            End Sub)
        Assert.Contains("SMP328U04", Texts)
        Assert.Contains(GetType(Form1).Assembly.GetName().Version.ToString, Texts)
    End Sub

End Class
