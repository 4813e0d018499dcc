Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F8 and Ctrl each run an action only when their shortcut checkbox is ticked, GroupBox7 is
    ''' visible and 写频提示框.Button1 is enabled.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F8 Then
            If Me.CheckBox整机快捷键.Checked And Me.GroupBox7.Visible Then
                If 写频提示框.Button1.Enabled = True Then
                    写频提示框.Timer1.Enabled = True
                    Me.Button4_Click(sender, e)
                End If
            End If
        End If

        ' Pressing Ctrl by itself raises KeyDown with ControlKey, so this branch fires as soon as
        ' Ctrl goes down.
        If e.KeyCode = Keys.ControlKey Then
            If Me.CheckBox写频快捷键Alt.Checked And Me.GroupBox7.Visible Then
                If 写频提示框.Button1.Enabled = True Then
                    写频提示框.Timer1.Enabled = True
                    Me.ToolStripButton4_Click(sender, e)
                End If
            End If
        End If
    End Sub

End Class
