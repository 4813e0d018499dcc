Public Class 写频提示框

    ''' <summary>
    ''' Starts the write; Form1.CloseForm enables the button again when the transfer ends.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Enabled = False
        Form1.RS232_Start(C_UART_COM_WRITEDATA)
    End Sub

    ''' <summary>
    ''' Form1_KeyDown enables this before the F8 and Ctrl hotkeys open the dialog, so the write
    ''' starts by itself.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Button1.PerformClick()
    End Sub

End Class
