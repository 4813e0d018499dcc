Public Class 读频提示框

    ''' <summary>
    ''' Starts the read; Form1.CloseForm enables the button again when the transfer ends.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Enabled = False
        Form1.RS232_Start(C_UART_COM_READDATA)
    End Sub

End Class
