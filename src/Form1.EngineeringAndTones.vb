' Handles the form's engineering and tone-entry controls. A code entry reveals GroupBox7. Several
' buttons set the module-level mode flags in publicva and then open the read or write dialog. Tone
' values typed into two combo boxes and into grid columns 2 and 3 are filtered, validated and
' normalised. Tone text is accepted either as a five-character code that starts with D and ends
' with N or I, or as a number from 63 to 254.1 shown with one decimal. Numeric text boxes are
' reformatted when they lose focus, and the crystal offset value caps the maximum of twelve
' deviation spinners.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The text is compared with a fixed code. A match shows GroupBox7 and a miss hides it, so
        ' a wrong entry also undoes an earlier unlock.
        If Me.TextBox密码.Text = "771081" Then

            ' The message language follows Language and Type is the box title. A Language outside
            ' the three listed cases shows no message, but GroupBox7 still changes.
            Select Case Language
                Case "en"
                    MsgBox("Congratulations to you, I'm feeling lucky !!!!", MsgBoxStyle.Exclamation, Type)

                Case "zh-CHS"
                    MsgBox("恭喜你，手气不错哦!!!", MsgBoxStyle.Exclamation, Type)
                Case "zh-CHT"
                    MsgBox("恭喜你，手氣不錯哦!!!", MsgBoxStyle.Exclamation, Type)
            End Select

            Me.GroupBox7.Visible = True
        Else

            Select Case Language
                Case "en"
                    MsgBox("Password is incorrect , please re- enter!!!", MsgBoxStyle.Exclamation, Type)

                Case "zh-CHS"
                    MsgBox("密码错误，请重输入!!!", MsgBoxStyle.Exclamation, Type)
                Case "zh-CHT"
                    MsgBox("密碼錯誤請重輸入!!!", MsgBoxStyle.Exclamation, Type)
            End Select
            Me.GroupBox7.Visible = False
        End If
        ' The entry is cleared on both paths, so each attempt starts from an empty box.
        Me.TextBox密码.Text = ""
    End Sub

    ''' <summary>
    ''' EndEdit commits any pending grid edit before the modal dialog opens, so a cell still being
    ''' typed in is stored in the grid first.
    ''' </summary>
    Private Sub Button参数读频_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        F_Debugging = True
        F_WritePassword = False
        F_Debugging_Type = False
        F_ReadPassword = False
        Me.DataGridView1.EndEdit()
        读频提示框.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same flag settings and grid commit as the read handler above, but this one opens the write
    ''' dialog.
    ''' </summary>
    Private Sub Button参数写频_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        F_Debugging = True
        F_WritePassword = False
        F_Debugging_Type = False
        F_ReadPassword = False
        Me.DataGridView1.EndEdit()
        写频提示框.ShowDialog()

    End Sub

    Private Sub ComboBox工作模式_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox工作模式.SelectedIndexChanged
        ' While the checkbox is checked every mode index is allowed. Otherwise index 1 is pushed
        ' back to 0, so choosing item 1 with the box unchecked snaps back to item 0.
        If Me.CheckBox频率模式开.Checked Then Exit Sub
        If Me.ComboBox工作模式.SelectedIndex = 1 Then Me.ComboBox工作模式.SelectedIndex = 0
    End Sub

    Private Sub CheckBox频率模式开_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox频率模式开.CheckedChanged
        ' Unchecking applies the same rule from the other side: a mode index of 1 chosen while
        ' checked is reset to 0 as soon as the box is cleared.
        If Me.CheckBox频率模式开.Checked Then Exit Sub
        If Me.ComboBox工作模式.SelectedIndex = 1 Then Me.ComboBox工作模式.SelectedIndex = 0
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Each mode button leaves exactly one of the four publicva flags True before its modal
        ' dialog. Here F_Debugging goes with the write dialog, and Button2 pairs it with the read
        ' dialog.
        F_Debugging_Type = False
        F_Debugging = True
        F_WritePassword = False
        F_ReadPassword = False
        写频提示框.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        F_Debugging = True
        F_Debugging_Type = False
        F_WritePassword = False
        F_ReadPassword = False
        读频提示框.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Button4 is the only handler here that sets F_Debugging_Type, and it pairs it with the
        ' write dialog.
        F_Debugging_Type = True
        F_Debugging = False
        F_WritePassword = False
        F_ReadPassword = False
        写频提示框.ShowDialog()
    End Sub

    Private Sub Button密码修改_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button密码修改.Click
        F_Debugging_Type = False
        F_Debugging = False
        ' The two password buttons use F_WritePassword with the write dialog and F_ReadPassword
        ' with the read dialog.
        F_WritePassword = True
        F_ReadPassword = False
        写频提示框.ShowDialog()

    End Sub

    Private Sub Button读密码_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button读密码.Click
        F_Debugging_Type = False
        F_Debugging = False
        F_WritePassword = False
        F_ReadPassword = True
        读频提示框.ShowDialog()
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' The row is taken from CurrentCell rather than from e, so the handler works on the cell
        ' the user is leaving.
        Dim rw As Integer = DataGridView1.CurrentCell.RowIndex
        ' Only grid columns 2 and 3 take tone text; edits in other columns pass untouched.
        If DataGridView1.CurrentCell.ColumnIndex <> 2 And DataGridView1.CurrentCell.ColumnIndex <> 3 Then Exit Sub
        ' Empty text, or the first entry of the Column亚音频编码 list, passes without any list change.
        If e.FormattedValue = "" Or Me.Column亚音频编码.Items.IndexOf(e.FormattedValue) = 0 Then Exit Sub
        Dim SXValue As Double
        Dim Tmp As String
        ' A leading D selects the code form. It must be exactly five characters and end with N or
        ' I, so "D023N" passes, while "D23N" or "D023X" exit without adding anything.
        If e.FormattedValue.Substring(0, 1) = "D" Then
            Dim StringTmp As String = e.FormattedValue
            If StringTmp.Length <> 5 Then Exit Sub
            If StringTmp.Substring(0, 1) <> "D" Then Exit Sub
            If StringTmp.Substring(4, 1) = "N" Or StringTmp.Substring(4, 1) = "I" Then
            Else
                Exit Sub
            End If
            Tmp = StringTmp
        Else
            ' Any other text must parse as a number; a parse failure leaves the lists and cell
            ' unchanged.
            Try
                SXValue = StringConvertToDouble(e.FormattedValue)
            Catch ee As Exception
                Exit Sub
            End Try
            ' Numbers outside 63 to 254.1 leave without adding anything, e.g. 62.5 or 300.
            If SXValue > 254.1 Or SXValue < 63 Then
                Tmp = Me.Column亚音频解码.Items(0)
                Exit Sub
            End If
            ' The "###.0" format keeps one decimal: 88.5 stays "88.5", and 100 becomes "100.0".
            Tmp = String.Format("{0:###.0}", SXValue)
        End If

        ' A new value in column 2 is added to the Column亚音频解码 list and written back to the row in
        ' normalised form. It is also added to the Column亚音频编码 list, so both lists offer the same
        ' entries. A value already listed changes nothing.
        If DataGridView1.CurrentCell.ColumnIndex = 2 Then
            If Me.Column亚音频解码.Items.Contains(Tmp) = False Then
                Me.Column亚音频解码.Items.Add(Tmp)
                DataGridView1.Item("Column亚音频解码", rw).Value = Tmp
                If Me.Column亚音频编码.Items.Contains(Tmp) = False Then Me.Column亚音频编码.Items.Add(Tmp)
            End If

        End If
        ' Column 3 mirrors the column 2 step with the two lists swapped.
        If DataGridView1.CurrentCell.ColumnIndex = 3 Then
            If Me.Column亚音频编码.Items.Contains(Tmp) = False Then
                Me.Column亚音频编码.Items.Add(Tmp)
                DataGridView1.Item("Column亚音频编码", rw).Value = Tmp
                If Me.Column亚音频解码.Items.Contains(Tmp) = False Then Me.Column亚音频解码.Items.Add(Tmp)
            End If

        End If
    End Sub

    Private Sub ComboBox亚音频编码_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox亚音频编码.KeyPress
        ' Only uppercase D, N and I, digits, '.' and Backspace reach the box; lowercase letters
        ' and other keys are dropped. Order and length are checked later in Validating.
        If e.KeyChar = "D" Or e.KeyChar = "N" Or e.KeyChar = "I" Or Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox亚音频解码_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBox亚音频解码.Validating
        Dim Cmb As String = Me.ComboBox亚音频解码.Text
        Dim dValue As Double
        ' Rejected text is replaced by Items(0) of the same box. The length check guards
        ' Substring, so empty text takes the numeric branch instead.
        If Cmb.Length > 0 AndAlso Cmb.Substring(0, 1) = "D" Then
            If Cmb.Length <> 5 Then
                Me.ComboBox亚音频解码.Text = Me.ComboBox亚音频解码.Items(0)
                Exit Sub
            End If

            If Cmb.Substring(4, 1) = "N" Or Cmb.Substring(4, 1) = "I" Then
            Else
                Me.ComboBox亚音频解码.Text = Me.ComboBox亚音频解码.Items(0)
            End If
        Else
            Try
                dValue = StringConvertToDouble(Cmb)
            Catch ee As Exception
                Me.ComboBox亚音频解码.Text = Me.ComboBox亚音频解码.Items(0)
                Exit Sub
            End Try
            If dValue > 254.1 Or dValue < 63 Then
                Me.ComboBox亚音频解码.Text = Me.ComboBox亚音频解码.Items(0)
                Exit Sub
            End If
            ' Accepted numbers are rewritten with one decimal, e.g. "123" becomes "123.0".
            Me.ComboBox亚音频解码.Text = String.Format("{0:###.0}", dValue)
        End If
    End Sub

    Private Sub ComboBox亚音频解码_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox亚音频解码.KeyPress
        ' Same key filter as the other tone combo box.
        If e.KeyChar = "D" Or e.KeyChar = "N" Or e.KeyChar = "I" Or Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox亚音频编码_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBox亚音频编码.Validating
        Dim Cmb As String = Me.ComboBox亚音频编码.Text
        Dim SXValue As Double
        ' Same acceptance rules and Items(0) fallback as ComboBox亚音频解码_Validating.
        If Cmb.Length > 0 AndAlso Cmb.Substring(0, 1) = "D" Then
            If Cmb.Length <> 5 Then
                Me.ComboBox亚音频编码.Text = Me.ComboBox亚音频编码.Items(0)
                Exit Sub
            End If

            If Cmb.Substring(4, 1) = "N" Or Cmb.Substring(4, 1) = "I" Then
            Else
                Me.ComboBox亚音频编码.Text = Me.ComboBox亚音频编码.Items(0)
                Exit Sub
            End If
        Else
            Try
                SXValue = StringConvertToDouble(Cmb)
            Catch ee As Exception
                Me.ComboBox亚音频编码.Text = Me.ComboBox亚音频编码.Items(0)
                Exit Sub
            End Try
            If SXValue > 254.1 Or SXValue < 63 Then
                Me.ComboBox亚音频编码.Text = Me.ComboBox亚音频编码.Items(0)
                Exit Sub
            End If
            Me.ComboBox亚音频编码.Text = String.Format("{0:###.0}", SXValue)
        End If
    End Sub

    Private Sub NumericUpDown晶体偏差_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown晶体偏差.ValueChanged
        Dim DefMax As UInt32
        ' Values below &H80 (128) are used as the cap directly. From 128 up the cap is &HFF minus
        ' the value, so 10 gives 10, 200 gives 55 and 255 gives 0.
        If Me.NumericUpDown晶体偏差.Value < &H80 Then
            DefMax = Me.NumericUpDown晶体偏差.Value
        Else
            DefMax = &HFF - Me.NumericUpDown晶体偏差.Value
        End If
        ' Lowering Maximum below a spinner's current value pulls that value down to the new cap.
        Me.NumericUpDownCTCLDevL.Maximum = DefMax
        Me.NumericUpDownCTCLDevM.Maximum = DefMax
        Me.NumericUpDownCTCLDevH.Maximum = DefMax
        Me.NumericUpDownCTCMDevL.Maximum = DefMax
        Me.NumericUpDownCTCMDevM.Maximum = DefMax
        Me.NumericUpDownCTCMDevH.Maximum = DefMax
        Me.NumericUpDownCTCHDevL.Maximum = DefMax
        Me.NumericUpDownCTCHDevM.Maximum = DefMax
        Me.NumericUpDownCTCHDevH.Maximum = DefMax
        Me.NumericUpDownDCSDevL.Maximum = DefMax
        Me.NumericUpDownDCSDevM.Maximum = DefMax
        Me.NumericUpDownDCSDevH.Maximum = DefMax
    End Sub

    Private Sub TextBox参考晶体_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox参考晶体.LostFocus
        Dim dVale As Double
        ' Empty text takes the default 19.2; any other text goes through StringConvertToDouble.
        ' "000.00000" pads to three integer digits and five decimals, so 19.2 becomes "019.20000".
        If Me.TextBox参考晶体.Text = "" Then
            dVale = 19.2
        Else
            dVale = StringConvertToDouble(Me.TextBox参考晶体.Text)
        End If
        Me.TextBox参考晶体.Text = String.Format("{0:000.00000}", dVale)
    End Sub
    Private Sub TextBox中频_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox中频.LostFocus
        Dim dVale As Double
        ' Same pattern with default 38.85, shown as "038.85000".
        If Me.TextBox中频.Text = "" Then
            dVale = 38.85
        Else
            dVale = StringConvertToDouble(Me.TextBox中频.Text)
        End If
        Me.TextBox中频.Text = String.Format("{0:000.00000}", dVale)
    End Sub

    Private Sub TextBox最大频率范围_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox最大频率范围.LostFocus
        Dim dVale As Double
        ' Same pattern with default 180, shown as "180.00000".
        If Me.TextBox最大频率范围.Text = "" Then
            dVale = 180
        Else
            dVale = StringConvertToDouble(Me.TextBox最大频率范围.Text)
        End If
        Me.TextBox最大频率范围.Text = String.Format("{0:000.00000}", dVale)
    End Sub
    Private Sub TextBox最小频率范围_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox最小频率范围.LostFocus
        Dim dVale As Double
        ' Same pattern with default 130, shown as "130.00000".
        If Me.TextBox最小频率范围.Text = "" Then
            dVale = 130
        Else
            dVale = StringConvertToDouble(Me.TextBox最小频率范围.Text)
        End If

        Me.TextBox最小频率范围.Text = String.Format("{0:000.00000}", dVale)
    End Sub
End Class
