' Moves a memory image between Channel_Data_Byte and a serial device in fixed-size blocks,
' switches the interface language, and keeps a channel's transmit, receive and offset fields
' consistent. RS232_Start builds the block list, sends a password handshake and enables Timer1.
' SerialPort1_DataReceived then steps RS232State through handshake, block read and block write,
' moving one block per answer; it runs on a port thread, or on RS232_Poll under Mono. Timer1_Tick
' counts RS232Time down, moves to the next COM port and restarts the handshake when the count
' reaches zero, and updates the progress dialog. Once F_RS232_End is set, Timer1_Tick sends the
' closing command and calls RS232_OverTime_Exit. The receive side and the starter share
' Rs232ReceivedBuffer, its index and the block counters under a SyncLock on that buffer.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread on each Timer1 interval, so it can touch the dialogs directly.
    ''' RS232Time is a tick countdown that every answer resets to C_UART_TIMEOUT. A transfer is
    ''' judged lost only on the tick where the countdown reaches exactly 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RS232Time = RS232Time - 1
        Time_Count = Time_Count + 1

        '-------------------------------------------------------------------------
        '信道表、所有参数都读完后
        If 0 = F_RS232_End Then
            '-------------------------------------------------------------------------
            '要发送超时
            If 0 = RS232Time Then
                '-------------------------------------------------------------------------
                'COM没打开，则关掉定时器，重发，直到发完所有的COM
                COM_Count = COM_Count + 1
                ' COM_Count starts at 0 in RS232_Start and rises once per timeout. With 3 ports
                ' listed, timeouts one to three each move COM_SelectIndex on by one, wrapping, so
                ' the starting port is tried again on the third. The fourth timeout stops the
                ' transfer.
                If COM_Count > COMToolStripMenuItem.ComboBox.Items.Count Then
                    ' Stopped before the modal MsgBox, whose message loop would otherwise keep
                    ' delivering ticks to this handler.
                    Timer1.Enabled = False
                    ' Only "en" and "zh-CHS" show a message; any other Language goes straight to
                    ' RS232_OverTime_Exit.
                    Select Case Language
                        Case "en"
                            Call MsgBox("Transmission interruption, please check connections and try again!!!", vbExclamation + vbDefaultButton1, Type)
                        Case "zh-CHS"
                            Call MsgBox("传输中断请检测线路连接后重试!!!", vbExclamation + vbDefaultButton1, Type)
                    End Select
                    RS232_OverTime_Exit()
                Else
                    '-------------------------------------------------------------------------
                    '保留收到的空字节(0x00)
                    ' Frames are binary: addresses and image bytes are often 0x00, so nulls must
                    ' not be dropped. Mono never drops them, and throws NotImplementedException
                    ' on any DiscardNull get or set, so it is left alone there.
                    If System.Type.GetType("Mono.Runtime") Is Nothing Then SerialPort1.DiscardNull = False
                    '-------------------------------------------------------------------------
                    '串行端口打开的话，就先关掉
                    If SerialPort1.IsOpen = True Then
                        System.Threading.Thread.Sleep(500)
                        Application.DoEvents()
                        ' The port is closed first because SerialPort refuses a new PortName while
                        ' it is open, and PortName is changed below.
                        SerialPort1.Close()
                    End If
                    '-------------------------------------------------------------------------
                    'COM发完所有的，从头开始
                    COM_SelectIndex = COM_SelectIndex + 1
                    ' Wraps to the first listed port after the last.
                    If COM_SelectIndex >= COMToolStripMenuItem.ComboBox.Items.Count Then
                        COM_SelectIndex = 0
                    End If
                    '-------------------------------------------------------------------------
                    'COM下拉框换成当前COM，起始字符要显示到状态栏
                    COMToolStripMenuItem.ComboBox.SelectedIndex = COM_SelectIndex
                    ' The status bar shows the port now being tried, taken from the combo box's
                    ' text after the selection moves.
                    ToolStripStatusLabel端口.Text = COMToolStripMenuItem.ComboBox.Text
                    '-------------------------------------------------------------------------
                    '发一次COM完成，重新复制串行端口
                    SerialPort1.PortName = COMToolStripMenuItem.ComboBox.Text
                    '-------------------------------------------------------------------------
                    '自己用的定时器，重新计时，发送起始字符
                    RS232Time = C_UART_TIMEOUT
                    '-------------------------------------------------------------------------
                    '重新打开串行端口
                    ' As in RS232_Start, a port that will not open waits out its timeout like one
                    ' that does not answer.
                    Try
                        ' If the open fails, UART_Send_COM_START still runs; its write fails
                        ' silently and this port waits out its own timeout.
                        SerialPort1.Open()
                    Catch ex As Exception
                    End Try
                    '-------------------------------------------------------------------------
                    '准备发送起始程序
                    UART_Send_COM_START()
                End If
            ElseIf 0 = RS232State Then
                '-------------------------------------------------------------------------
                '非读写的时候，计数到2清零
                If Time_Count >= 2 Then
                    ' While idle, Time_Count only cycles: it is raised at the top of each tick and
                    ' cleared here once it reaches 2.
                    Time_Count = 0
                End If
            Else
                ' Each command updates its own dialog. JianDouValue must stay within the progress
                ' bar's range or setting Value throws. D4 pads it, e.g. 37 shows as "0037".
                Select Case RS232Com
                    ' JianDouValue is written by the receive thread in RS232_Next_Block and only
                    ' read here. It rises by one block length per entry of RS232_Block_TAB, so it
                    ' ends exactly at the Maximum that RS232_Start set.
                    Case C_UART_COM_READDATA
                        读频提示框.ProgressBar读频.Value = JianDouValue
                        读频提示框.Label1.Text = "Byte:    " & String.Format("{0:D4}", JianDouValue)
                    Case C_UART_COM_WRITEDATA
                        写频提示框.ProgressBar写频.Value = JianDouValue
                        写频提示框.Label1.Text = "Byte:    " & String.Format("{0:D4}", JianDouValue)
                End Select
            End If
        Else
            '-------------------------------------------------------------------------
            '读写时允许定时发命令,都读过了或者中断的话，F_RS232_End=1，就没这函数了
            Select Case RS232Com
                '-------------------------------------------------------------------------
                '读写命令完成(除了读写条码)，F_RS232_End=1
                Case C_UART_COM_READDATA
                    ' RS232_SendCom must come before RS232_OverTime_Exit, which closes the port;
                    ' after the close the frame would fail inside RS232_Write's Try and never go
                    ' out. RS232_OverTime_Exit also clears F_RS232_End, so this branch runs once
                    ' per transfer.
                    RS232_SendCom(C_UART_COM_NotChanged)
                    RS232_OverTime_Exit()
                    ' Runs on the UI thread after the port is shut and the dialog closed, once
                    ' every block has been stored into Channel_Data_Byte.
                    Channel_Data_Read()
                Case C_UART_COM_WRITEDATA
                    RS232_SendCom(C_UART_COM_Restart)
                    RS232_OverTime_Exit()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Matches CloseForm's signature so the dialog name can be passed through Control.Invoke.
    ''' </summary>
    Delegate Sub DelegateForm(ByVal name As String)

    ''' <summary>
    ''' Invoke blocks the calling thread until CloseForm has finished on the UI thread; called from
    ''' the UI thread itself, it simply runs CloseForm there.
    ''' </summary>
    Public Sub FormClose(ByVal name As String)
        Me.Invoke(New DelegateForm(AddressOf CloseForm), name)
    End Sub
    ''' <summary>
    ''' Must run on the UI thread. Button1 is re-enabled and the bar zeroed before Close; any other
    ''' name does nothing.
    ''' </summary>
    Public Sub CloseForm(ByVal name As String)

        Select Case name
            Case "读频提示框"
                读频提示框.Button1.Enabled = True
                读频提示框.ProgressBar读频.Value = 0
                读频提示框.Close()
            Case "写频提示框"
                写频提示框.Button1.Enabled = True
                写频提示框.ProgressBar写频.Value = 0
                写频提示框.Close()

        End Select


    End Sub

#Region "串口读写"
    '本次要传送的块地址（每块16字节）
    Dim RS232_Block_TAB() As Integer
    '密码修改的新密码，开始时从 TextBox确认新密码 取出，接收线程不碰控件
    Dim RS232_New_Password As String = ""
    'Mono 下的接收轮询线程
    Dim RS232_Poll_Thread As System.Threading.Thread = Nothing
    ''' <summary>
    ''' Guards RS232_Poll_Thread. UART_Send_COM_START creates the thread under this lock, and
    ''' RS232_Poll clears the field under it, so a thread that is exiting is never taken for a
    ''' running one.
    ''' </summary>
    Dim RS232_Poll_Lock As New Object

    ''' <summary>
    ''' The dialogs' Button1 starts a transfer here with C_UART_COM_READDATA (读频提示框) or
    ''' C_UART_COM_WRITEDATA (写频提示框). Timer1_Tick then watches it, and closes it when
    ''' F_RS232_End is set.
    ''' </summary>
    Public Sub RS232_Start(ByVal Com As Byte)
        '写频先由界面生成镜像；密码修改只改读回的密码块
        If Com = C_UART_COM_WRITEDATA And F_WritePassword = False Then
            ' For a write, the image in Channel_Data_Byte is built from the UI first, because
            ' RS232_Send_Block copies its bytes from there.
            Channel_Data_Write()
        End If
        ' Captured here on the UI thread for Password_Write, which the receive handler calls
        ' later.
        RS232_New_Password = TextBox确认新密码.Text
        ' Runs before UART_Send_COM_START, which sends Password_Byte_Tab in the handshake.
        Get_Password()
        ' The block list must exist before the progress maximum is taken from its length.
        RS232_Block_List()
        '进度条最大值 = 要传送的字节数
        Select Case Com
            ' For example, 510 blocks of 16 bytes give a Maximum of 8160, which JianDouValue
            ' reaches after the last block.
            Case C_UART_COM_READDATA
                读频提示框.ProgressBar读频.Maximum = (UBound(RS232_Block_TAB) + 1) * C_UART_RWDATALength
            Case C_UART_COM_WRITEDATA
                写频提示框.ProgressBar写频.Maximum = (UBound(RS232_Block_TAB) + 1) * C_UART_RWDATALength
        End Select
        ' UART_Send_COM_START resets the block counters, here and on each retry.
        COM_Count = 0
        ' Set before the port opens and the handshake goes out, so an early answer or tick sees
        ' the new command and a fresh countdown.
        F_RS232_End = False
        RS232Com = Com
        RS232Time = C_UART_TIMEOUT
        ' A port that will not open is treated like one that does not answer: Timer1_Tick's
        ' timeout moves on to the next port.
        Try
            If SerialPort1.IsOpen = False Then
                SerialPort1.Open()
            End If
        Catch ex As Exception
        End Try
        UART_Send_COM_START()
        ' Enabled only after the handshake is written; from here the countdown and retries run.
        Timer1.Enabled = True
    End Sub

    '各模式的块地址表
    Sub RS232_Block_List()
        Dim Address As Integer
        Dim n As Integer = 0
        ' The password modes take priority over debugging. Clone gives the transfer its own copy
        ' of the address table.
        If F_WritePassword Or F_ReadPassword Then
            '密码：读(0)后写(1)，或两块都读
            RS232_Block_TAB = Password_I2CAddress_TAB.Clone()
        ElseIf F_Debugging Then
            '调试参数块
            RS232_Block_TAB = Debug_I2CAddress_TAB.Clone()
        Else
            ' An upper bound of C_DataTABSum \ C_UART_RWDATALength leaves room for every block;
            ' the unused tail is cut by the ReDim Preserve below.
            ReDim RS232_Block_TAB(C_DataTABSum \ C_UART_RWDATALength)
            ' Whole blocks from 0 to &H1FF0. F_Debugging_Type moves them all; a plain read or
            ' write leaves out the Debug_I2CAddress_TAB blocks.
            For Address = 0 To C_DataTABSum - C_UART_RWDATALength Step C_UART_RWDATALength
                ' For example, 512 candidate blocks with two addresses in Debug_I2CAddress_TAB
                ' leave a plain transfer with 510 blocks, at indexes 0 to 509.
                If F_Debugging_Type Or Array.IndexOf(Debug_I2CAddress_TAB, Address) < 0 Then
                    RS232_Block_TAB(n) = Address
                    n = n + 1
                End If
            Next
            ' Trims the table to the n addresses kept, so UBound gives the last block's index.
            ReDim Preserve RS232_Block_TAB(n - 1)
        End If
    End Sub

    '发送起始命令和三个密码字节（握手），块从头开始
    Sub UART_Send_COM_START()
        'Mono 不产生 DataReceived 事件：由后台线程轮询接收
        If System.Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' Taken so that two calls cannot both see Nothing and start two polling threads.
            SyncLock RS232_Poll_Lock
                If RS232_Poll_Thread Is Nothing Then
                    RS232_Poll_Thread = New System.Threading.Thread(AddressOf RS232_Poll)
                    ' A background thread, so the polling loop does not keep the process alive
                    ' once the form is gone.
                    RS232_Poll_Thread.IsBackground = True
                    RS232_Poll_Thread.Start()
                End If
            End SyncLock
        End If
        ' Shares this lock with SerialPort1_DataReceived, so the handler never sees these counters
        ' half reset.
        SyncLock Rs232ReceivedBuffer
            ' Each start, and each retry on another port, begins again at block 0 with zero
            ' progress.
            DataTAB_Index = 0
            JianDouValue = 0
            Rs232ReceivedBuffer_Index = 0
            ' Set before the write so that the first answer is parsed as the handshake reply.
            RS232State = 1 '等握手应答
            Rs232SendBuffer(0) = C_UART_COM_START
            Rs232SendBuffer(1) = Password_Byte_Tab(0)
            Rs232SendBuffer(2) = Password_Byte_Tab(1)
            Rs232SendBuffer(3) = Password_Byte_Tab(2)
            ' A 4-byte frame: the command byte, then the three password bytes.
            RS232_Write(4)
        End SyncLock
    End Sub

    '结束命令：写完 C_UART_COM_Restart(保存)，读完 C_UART_COM_NotChanged
    Sub RS232_SendCom(ByVal x As Byte)
        ' A two-byte frame of C_UART_COM_CLOSE and x. It takes no lock and leaves RS232State
        ' alone; the caller ends the state itself.
        Rs232SendBuffer(0) = C_UART_COM_CLOSE
        Rs232SendBuffer(1) = x
        RS232_Write(2)
    End Sub

    '发送 Rs232SendBuffer 的前 Count 字节；端口没开就不发，由超时处理
    Sub RS232_Write(ByVal Count As Integer)
        ' Always writes from the first byte. Errors from a closed or failing port are swallowed,
        ' so recovery is left to Timer1_Tick's countdown.
        Try
            SerialPort1.Write(Rs232SendBuffer, 0, Count)
        Catch ex As Exception
        End Try
    End Sub

    '超时、完成或密码错误后收尾
    Sub RS232_OverTime_Exit()
        ' Calls CloseForm directly, so it must run on the UI thread. Timer1_Tick does, and
        ' RS232_Password_Error arrives there through BeginInvoke.
        Timer1.Enabled = False
        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
        End If
        ' RS232State 0 makes SerialPort1_DataReceived drop any later bytes. Clearing F_RS232_End
        ' keeps Timer1_Tick's completion branch from running again.
        RS232State = 0
        F_RS232_End = False
        ' RS232Com is left as it was; it only chooses which dialog to close.
        Select Case RS232Com
            Case C_UART_COM_READDATA
                CloseForm("读频提示框")
            Case C_UART_COM_WRITEDATA
                CloseForm("写频提示框")
        End Select
    End Sub

    '握手回 C_UART_COM_ERROR：在UI线程上结束传输，提示密码错误
    Sub RS232_Password_Error()
        ' The transfer is shut first, so Timer1 cannot time out behind the message box.
        RS232_OverTime_Exit()
        ' Follows the same two-language pattern as the timeout message; other languages show
        ' nothing.
        Select Case Language
            Case "en"
                Call MsgBox("Password error, please check the write password and try again!!!", vbExclamation + vbDefaultButton1, Type)
            Case "zh-CHS"
                Call MsgBox("写频密码错误，请检查后重试!!!", vbExclamation + vbDefaultButton1, Type)
        End Select
    End Sub

    '发送当前块(DataTAB_Index)的读或写命令
    Sub RS232_Send_Block()
        Dim i As Integer
        ' The block address is split into page and low byte: &H1A30 gives RS232Page &H1A and
        ' RS232Add &H30. Both are kept so the read answer's echo can be checked against them.
        Dim Address As Integer = RS232_Block_TAB(DataTAB_Index)
        RS232Page = Address >> 8
        RS232Add = Address And &HFF
        ' Every request covers exactly one whole block.
        RS232ByteJS = C_UART_RWDATALength
        Rs232SendBuffer(1) = RS232Page
        Rs232SendBuffer(2) = RS232Add
        Rs232SendBuffer(3) = RS232ByteJS
        ' Every block of a read is read. The password change reads its first block and writes the
        ' second.
        If RS232Com = C_UART_COM_READDATA Or (F_WritePassword And DataTAB_Index = 0) Then
            ' A read request is the 4-byte header only.
            RS232State = 2 '等读应答
            Rs232SendBuffer(0) = C_UART_COM_READDATA
            RS232_Write(4)
        Else
            ' A write frame is the 4 header bytes plus RS232ByteJS data bytes, 20 for a 16-byte
            ' block, so Rs232SendBuffer must hold at least that many.
            RS232State = 3 '等写应答
            Rs232SendBuffer(0) = C_UART_COM_WRITEDATA
            For i = 0 To RS232ByteJS - 1
                ' The data is copied from Channel_Data_Byte starting at the block's own address.
                Rs232SendBuffer(4 + i) = Channel_Data_Byte(Address + i)
            Next
            RS232_Write(4 + RS232ByteJS)
        End If
    End Sub

    '一块完成：进度加16，发下一块；最后一块后置 F_RS232_End，由 Timer1_Tick 收尾
    Sub RS232_Next_Block()
        ' Runs on the receive thread inside SerialPort1_DataReceived's lock. Refreshing RS232Time
        ' gives the next block a full timeout.
        Rs232ReceivedBuffer_Index = 0
        RS232Time = C_UART_TIMEOUT
        ' For example, after the third block JianDouValue is 48.
        JianDouValue = JianDouValue + C_UART_RWDATALength
        DataTAB_Index = DataTAB_Index + 1
        ' After the last block, only the flag is set. The port and dialog work is left to
        ' Timer1_Tick's next tick on the UI thread.
        If DataTAB_Index > UBound(RS232_Block_TAB) Then
            RS232State = 0
            F_RS232_End = True
        Else
            RS232_Send_Block()
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread (or RS232_Poll under Mono) and touches no control; the password
    ''' error goes to the UI thread with BeginInvoke, so closing the port never waits on it.
    ''' RS232State: 1 handshake, 2 read answer (4 echoed bytes and 16 data bytes), 3 write answer.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Dim i As Integer
        Dim Count As Integer
        Dim Address As Integer
        ' The same lock UART_Send_COM_START holds while resetting the counters.
        SyncLock Rs232ReceivedBuffer
            Try
                ' Count is limited to the buffer's remaining space so Read cannot run past it; any
                ' further bytes stay in the port for the next event. Read may return fewer than
                ' Count, so the index grows by what it returns.
                Count = Math.Min(SerialPort1.BytesToRead, Rs232ReceivedBuffer.Length - Rs232ReceivedBuffer_Index)
                Rs232ReceivedBuffer_Index += SerialPort1.Read(Rs232ReceivedBuffer, Rs232ReceivedBuffer_Index, Count)
            Catch ex As Exception
                '端口已关
                Exit Sub
            End Try
            ' Nothing has been stored yet, so no state is judged.
            If Rs232ReceivedBuffer_Index = 0 Then Exit Sub
            Select Case RS232State
                Case 1 '握手应答
                    ' Only the first byte is judged; resetting the index drops any bytes after it.
                    If Rs232ReceivedBuffer(0) = C_UART_COM_TRUE Then
                        Rs232ReceivedBuffer_Index = 0
                        RS232Time = C_UART_TIMEOUT
                        RS232_Send_Block()
                    ElseIf Rs232ReceivedBuffer(0) = C_UART_COM_ERROR Then
                        '密码错误
                        Rs232ReceivedBuffer_Index = 0
                        ' State 0 makes bytes that arrive before the UI thread shuts the port be
                        ' discarded. The fresh RS232Time keeps Timer1_Tick from timing out before
                        ' the posted call runs.
                        RS232State = 0
                        RS232Time = C_UART_TIMEOUT
                        Me.BeginInvoke(New MethodInvoker(AddressOf RS232_Password_Error))
                    Else
                        Rs232ReceivedBuffer_Index = 0
                    End If
                Case 2 '读应答
                    ' Waits across events until the header and the whole block have arrived, 20
                    ' bytes for a 16-byte block. A partial answer stays in the buffer.
                    If Rs232ReceivedBuffer_Index >= 4 + RS232ByteJS Then
                        ' The echoed command, page and low byte must match; byte 3 is not checked,
                        ' and the data starts at offset 4.
                        If Rs232ReceivedBuffer(0) = C_UART_COM_READDATA And Rs232ReceivedBuffer(1) = RS232Page And Rs232ReceivedBuffer(2) = RS232Add Then
                            Address = RS232_Block_TAB(DataTAB_Index)
                            For i = 0 To RS232ByteJS - 1
                                Channel_Data_Byte(Address + i) = Rs232ReceivedBuffer(4 + i)
                            Next
                            '密码修改：读回的块换上新密码再写
                            If F_WritePassword Then
                                ' Runs before RS232_Next_Block, whose next request for a password
                                ' change writes block 1 from Channel_Data_Byte.
                                Password_Write(RS232_New_Password)
                            End If
                            RS232_Next_Block()
                        Else
                            ' Not the echo of this block: dropped, and the timeout retries.
                            Rs232ReceivedBuffer_Index = 0
                        End If
                    End If
                Case 3 '写应答
                    ' A write is acknowledged by the first byte alone.
                    If Rs232ReceivedBuffer(0) = C_UART_COM_TRUE Then
                        RS232_Next_Block()
                    Else
                        Rs232ReceivedBuffer_Index = 0
                    End If
                Case Else '不在传输中，丢掉
                    ' Bytes that arrive with no transfer running are dropped.
                    Rs232ReceivedBuffer_Index = 0
            End Select
        End SyncLock
    End Sub

    ''' <summary>
    ''' Mono on Linux never raises DataReceived, so there this thread polls the port and calls the
    ''' same handler. It ends once it finds the port closed; UART_Send_COM_START starts it again.
    ''' </summary>
    Sub RS232_Poll()
        ' Runs until a failed check finds the port closed.
        Do
            Try
                If SerialPort1.BytesToRead > 0 Then
                    ' Passes Nothing for e, which the handler does not read. The handler's lock
                    ' still orders this call against UART_Send_COM_START.
                    SerialPort1_DataReceived(SerialPort1, Nothing)
                Else
                    ' The 2 ms pause keeps the loop from spinning while no data is waiting.
                    System.Threading.Thread.Sleep(2)
                End If
            Catch ex As Exception
                SyncLock RS232_Poll_Lock
                    ' Checked under the lock, so UART_Send_COM_START sees either a live thread or
                    ' Nothing. If Timer1_Tick closes the port between retries, the thread can end
                    ' here, and the next UART_Send_COM_START starts a new one.
                    If SerialPort1.IsOpen = False Then
                        RS232_Poll_Thread = Nothing
                        Exit Do
                    End If
                End SyncLock
                System.Threading.Thread.Sleep(2)
            End Try
        Loop
    End Sub
#End Region


    ''' <summary>
    ''' These limits are passed to Freq_Change_Value for both the transmit box and the receive box.
    ''' </summary>
    Dim MaxFreq As Double = 600000000 '发射上限
    Dim MinFreq As Double = 100000000 '发射下限
    ''' <summary>
    ''' Computed once at field initialization, giving 500000000. Later changes to MaxFreq or MinFreq
    ''' do not update it.
    ''' </summary>
    Dim SFTMaxFreq As Double = MaxFreq - MinFreq
    Dim SFTMinFreq As Double = 0
    Dim F_Freq As Boolean = True

    ''' <summary>
    ''' Single-bit masks: Bit n equals 2 to the power n.
    ''' </summary>
    Private Bit0 As Byte = 1
    Private Bit1 As Byte = 2
    Private Bit2 As Byte = 4
    Private Bit3 As Byte = 8
    Private Bit4 As Byte = 16
    Private Bit5 As Byte = 32
    Private Bit6 As Byte = 64
    Private Bit7 As Byte = 128
    Private CHSUM As Byte = 199

    '=========================================================================
    'Data的32字节
    Private C_SCAN As Byte = 0 'BIT0
    ''' <summary>
    ''' Together with C_SCAN, these form consecutive indexes 0 to 36, one per setting, with the BIT
    ''' n tag matching each value.
    ''' </summary>
    Private C_TOT As Byte = 1 'BIT1
    Private C_VOX As Byte = 2 'BIT2
    Private C_CAL As Byte = 3 'BIT3
    Private C_ROG As Byte = 4 'BIT4
    Private C_BEP As Byte = 5 'BIT5
    Private C_KY As Byte = 6 'BIT6
    Private C_MEM As Byte = 7 'BIT7
    Private C_LED As Byte = 8 'BIT8
    Private C_POW As Byte = 9 'BIT9
    Private C_APO As Byte = 10 'BIT10
    Private C_CTSCAN As Byte = 11 'BIT11
    Private C_DCSCAN As Byte = 12 'BIT12
    Private C_SQL As Byte = 13 'BIT13
    Private C_SAV As Byte = 14 'BIT14
    Private C_MODE As Byte = 15 'BIT15
    Private C_C As Byte = 16 'BIT16
    Private C_R As Byte = 17 'BIT17
    Private C_T As Byte = 18 'BIT18
    Private C_OFFSET As Byte = 19 'BIT19
    Private C_SFT As Byte = 20 'BIT20
    Private C_STEP As Byte = 21 'BIT21
    Private C_FMR As Byte = 22 'BIT22
    Private C_SCN As Byte = 23 'BIT23
    Private C_NAME As Byte = 24 'BIT24
    Private C_NAM As Byte = 25 'BIT25
    Private C_PRI As Byte = 26 'BIT26
    Private C_ANI As Byte = 27 'BIT27
    Private C_BUS As Byte = 28 'BIT28
    Private C_NW As Byte = 29 'BIT29
    Private C_VOXDEY As Byte = 30 'BIT30
    Private C_STE As Byte = 31 'BIT31
    Private C_SCR As Byte = 32 'BIT32
    Private C_DTMF As Byte = 33 'BIT33
    Private C_SQMOD As Byte = 34 'BIT34
    Private C_COMP As Byte = 35 'BIT35
    Private C_WHISP As Byte = 36 'BIT36
    '======================================================
    '按键的短按
    Private C_SHORTCUT_DIS As Byte = 255
    ''' <summary>
    ''' The shortcut codes count down from C_SHORTCUT_DIS at 255 to 249.
    ''' </summary>
    Private C_SHORTCUT_FM As Byte = 254
    Private C_SHORTCUT_R As Byte = 253
    Private C_SHORTCUT_SCAN As Byte = 252
    Private C_SHORTCUT_SAVECH As Byte = 251
    Private C_SHORTCUT_MEM As Byte = 250
    Private C_SHORTCUT_LOCK As Byte = 249
    '=========================================================================
    '按键
    Private C_Key_A As Byte = 10
    ''' <summary>
    ''' The key codes continue upward from C_Key_A at 10 to 18.
    ''' </summary>
    Private C_Key_B As Byte = 11
    Private C_Key_CALL As Byte = 12
    Private C_Key_MONI As Byte = 13
    Private C_Key_LAMP As Byte = 14
    Private C_Key_MENU As Byte = 15
    Private C_Key_FUN As Byte = 16
    Private C_Key_DOWN As Byte = 17
    Private C_Key_UP As Byte = 18
    Private MyCollections As New Collection

    ''' <summary>
    ''' The UI culture is set from Language before InitializeComponent, because the designer's
    ''' ComponentResourceManager reads CurrentUICulture when it loads the form's resources.
    ''' </summary>
    Public Sub New()
        ' 此调用是设计器必需的。
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(Language)
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    '语言
    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        ' Commits the cell being edited so that the saved channel table includes it.
        DataGridView1.EndEdit()
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("zh-CHS")
        ' CultureInfo.ToString returns the culture name, so Language holds "zh-CHS", matching the
        ' Select Case branches elsewhere.
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString
        ' The channel table is written out before Language_rs clears and refills the grid's
        ' combo-column Items, and read back after the new items exist.
        WriteLine_Text("语言")
        WriteLine_Text("信道表")
        Language_rs("zh-CHS")
        ReadLine_Text("信道表")

    End Sub

    Private Sub ToolStripLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel2.Click
        DataGridView1.EndEdit()
        ' Same sequence as the Chinese switch, with "en".
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString
        WriteLine_Text("语言")
        WriteLine_Text("信道表")
        Language_rs("en")
        ReadLine_Text("信道表")
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, applying resources keyed by each control's Name.
    ''' </summary>
    Private Shared Sub ApplyResource(ByVal control As Control, ByVal res As ComponentModel.ComponentResourceManager)
        Dim c As Control
        Dim itemsCount As Integer
        Dim i As Integer
        For Each c In control.Controls
            res.ApplyResources(c, c.Name)
            Call ApplyResource(c, res)
            ' ToolStrip items are not in Controls, so they go through the ToolStrip overload.
            If TypeOf c Is ToolStrip Then
                Call ApplyResource(DirectCast(c, ToolStrip), res)
            End If
            If TypeOf c Is ComboBox Then
                ' Resource keys run "Name.Items", "Name.Items1", and so on: a ComboBox with 3
                ' items reads X.Items, X.Items1 and X.Items2. Only existing items are replaced;
                ' the count never changes.
                itemsCount = DirectCast(c, ComboBox).Items.Count - 1
                For i = 0 To itemsCount
                    If i = 0 Then
                        DirectCast(c, ComboBox).Items(i) = res.GetString(DirectCast(c, ComboBox).Name & ".Items")
                    Else
                        DirectCast(c, ComboBox).Items(i) = res.GetString(DirectCast(c, ComboBox).Name & ".Items" & i)
                    End If
                Next
            End If
            If TypeOf c Is DataGridView Then
                ' Grid columns are not child controls, so each one is applied by its own Name.
                itemsCount = DirectCast(c, DataGridView).Columns.Count - 1
                For i = 0 To itemsCount
                    res.ApplyResources(DirectCast(c, DataGridView).Columns(i), DirectCast(c, DataGridView).Columns(i).Name)
                Next
            End If
        Next
    End Sub

    Private Shared Sub ApplyResource(ByVal toolstrip As ToolStrip, ByVal resources As ComponentModel.ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            Dim item As ToolStripItem
            ' Each top-level item is handed to the ToolStripItem overload, which descends into its
            ' drop-downs.
            For Each item In toolstrip.Items
                ApplyResource(item, resources)
            Next item
        End If
    End Sub

    Private Shared Sub ApplyResource(ByVal item As ToolStripItem, ByVal resources As ComponentModel.ComponentResourceManager)
        resources.ApplyResources(item, item.Name)
        ' Matches menu items and drop-down or split buttons, so submenu entries are translated
        ' too.
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim item2 As ToolStripDropDownItem = DirectCast(item, ToolStripDropDownItem)
            If item2.DropDownItems.Count > 0 Then
                Dim _item As ToolStripItem
                For Each _item In item2.DropDownItems
                    ApplyResource(_item, resources)
                Next _item
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty handler stops DataGridView from showing its default error dialog, for example when
    ''' a cell's value is not among its combo column's current Items.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        '	Do Nothing
    End Sub

    Public Sub Language_rs(ByVal Language_Temp As String)
        '设定语言
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(Language_Temp)
        ' Language is taken back from the culture so that the Select Case branches below compare
        ' against its name.
        Language = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString
        '得到设定语言的缩写ISO3316,
        '中文为zh-CHS；英文为en-US；德语为de-DE

        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form1))
        ' Shown while the whole form tree is re-read from resources.
        Cursor.Current = Cursors.WaitCursor
        '将文本更新到窗体上

        resources.ApplyResources(Me, "$this")
        ' "$this" applies the form's own properties before its child controls.
        Call ApplyResource(Me, resources)

        '========================================================================
        '更新窗体1的部分列表
        Column发射功率.Items.Clear()
        ' Each list keeps the same item order in both languages, so a given position means the
        ' same choice whichever language is shown. Any other Language leaves the list empty.
        Select Case Language
            Case "zh-CHS"
                Column发射功率.Items.AddRange(New Object() {"低", "高"})
            Case "en"
                Column发射功率.Items.AddRange(New Object() {"Low", "High"})
        End Select
        Column宽窄带.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column宽窄带.Items.AddRange(New Object() {"宽带", "窄带"})
            Case "en"
                Column宽窄带.Items.AddRange(New Object() {"Wide", "Narrow"})
        End Select
        Column繁忙禁发.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column繁忙禁发.Items.AddRange(New Object() {"关闭", "载波", "信令"})
            Case "en"
                Column繁忙禁发.Items.AddRange(New Object() {"No", "Carrier", "QT/DQT"})
        End Select
        Column扫描添加.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column扫描添加.Items.AddRange(New Object() {"删除", "添加"})
            Case "en"
                Column扫描添加.Items.AddRange(New Object() {"Del", "Add"})
        End Select
        Column倒频.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column倒频.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Column倒频.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        Column压扩.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column压扩.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Column压扩.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        Column扰频.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column扰频.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Column扰频.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        Column耳语.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                Column耳语.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                Column耳语.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        ColumnDTMF.Items.Clear()
        Select Case Language
            Case "zh-CHS"
                ColumnDTMF.Items.AddRange(New Object() {"关闭", "开启"})
            Case "en"
                ColumnDTMF.Items.AddRange(New Object() {"OFF", "ON"})
        End Select
        Select Case Language
            Case "zh-CHS"
                DataGridView1.TopLeftHeaderCell.Value = "信道"
            Case "en"
                DataGridView1.TopLeftHeaderCell.Value = "CH"
        End Select
        ' Set after the resource pass, so these three images are the ones shown whatever the
        ' resources applied.
        ToolStripButton5.Image = My.Resources._1
        ToolStripLabel1.Image = My.Resources.china_flag
        ToolStripLabel2.Image = My.Resources.united_kingdom_great_britain
        '读频
        resources = New ComponentModel.ComponentResourceManager(GetType(读频提示框))
        ' Each dialog has its own resource type, so each gets its own manager, applied to the
        ' instance that Timer1_Tick and CloseForm use.
        resources.ApplyResources(读频提示框, "$this")
        Call ApplyResource(读频提示框, resources)
        '写频
        resources = New ComponentModel.ComponentResourceManager(GetType(写频提示框))
        resources.ApplyResources(写频提示框, "$this")
        Call ApplyResource(写频提示框, resources)
        '关于
        resources = New ComponentModel.ComponentResourceManager(GetType(AboutBox关于))
        resources.ApplyResources(AboutBox关于, "$this")
        Call ApplyResource(AboutBox关于, resources)
    End Sub

    ''' <summary>
    ''' Empty text falls back to 144. So does a value that Freq_Change_Value rejects with 0, after
    ''' MsgBox_Freq has been shown.
    ''' </summary>
    Private Sub TextBox发射频率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox发射频率.LostFocus
        Dim Freq As Double
        If TextBox发射频率.Text = "" Then
            Freq = 144
        Else
            Freq = StringConvertToDouble(TextBox发射频率.Text)
            Freq = Freq_Change_Value(Freq, MaxFreq, MinFreq)
            '失败，返回0 
            If 0 = Freq Then
                MsgBox_Freq()
                Freq = 144
            End If
        End If
        ' Three integer digits and five decimals: 144 shows as "144.00000" and 5.5 as "005.50000".
        TextBox发射频率.Text = String.Format("{0:000.00000}", Freq)
        ' The two strings are converted implicitly to Get_SFT_Freq's Double parameters, which
        ' recompute the direction and offset from the pair.
        Get_SFT_Freq(TextBox发射频率.Text, TextBox接收频率.Text)
    End Sub

    Private Sub TextBox接收频率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox接收频率.LostFocus
        Dim Freq As Double
        If TextBox接收频率.Text = "" Then
            Freq = 144
        Else
            Freq = StringConvertToDouble(TextBox接收频率.Text)
            Freq = Freq_Change_Value(Freq, MaxFreq, MinFreq)
            '失败，返回0 
            If 0 = Freq Then
                MsgBox_Freq()
                Freq = 144
            End If
        End If
        TextBox接收频率.Text = String.Format("{0:000.00000}", Freq)
        ' Same recomputation after the receive side changes.
        Get_SFT_Freq(TextBox发射频率.Text, TextBox接收频率.Text)
    End Sub

    ''' <summary>
    ''' Direction indexes are 0 for '=', 1 for '+' and 2 for '-'. With TX 144.5 and RX 145.1, TX is
    ''' lower, giving index 2 and offset "000.60000". When the two are equal, the offset box keeps
    ''' its previous text.
    ''' </summary>
    Sub Get_SFT_Freq(ByVal TX_Freq As Double, ByVal RX_Freq As Double)
        Dim SFTFreq As Double
        If TX_Freq = RX_Freq Then
            ComboBox差频方向.SelectedIndex = 0
        Else
            If TX_Freq < RX_Freq Then
                ComboBox差频方向.SelectedIndex = 2
            Else
                ComboBox差频方向.SelectedIndex = 1
            End If
            SFTFreq = Math.Abs(TX_Freq - RX_Freq)
            TextBox差频值.Text = String.Format("{0:000.00000}", SFTFreq)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds TX from RX and the offset. With RX 145.00000 and offset 000.60000, index 1 gives
    ''' 145.60000 and index 2 gives 144.40000; index 0 copies RX.
    ''' </summary>
    Private Sub ComboBox差频方向_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox差频方向.LostFocus
        Dim SFTFreq As Double
        If TextBox差频值.Text = "" Then
            SFTFreq = 0
        Else
            SFTFreq = StringConvertToDouble(TextBox差频值.Text)
        End If

        Select Case ComboBox差频方向.SelectedIndex
            Case 0 '=
                TextBox发射频率.Text = TextBox接收频率.Text
            Case 2 '-
                SFTFreq = StringConvertToDouble(TextBox接收频率.Text) - SFTFreq
                SFTFreq = Freq_Change_Value(SFTFreq, MaxFreq, MinFreq)
                '失败，返回0 
                If 0 = SFTFreq Then
                    TextBox发射频率.Text = TextBox接收频率.Text
                    TextBox差频值.Text = String.Format("{0:000.00000}", 0.0)
                    ComboBox差频方向.SelectedIndex = 0
                Else
                    TextBox发射频率.Text = String.Format("{0:000.00000}", SFTFreq)
                End If
            Case 1 '+
                SFTFreq = StringConvertToDouble(TextBox接收频率.Text) + SFTFreq
                SFTFreq = Freq_Change_Value(SFTFreq, MaxFreq, MinFreq)
                '失败，返回0 
                If 0 = SFTFreq Then
                    TextBox发射频率.Text = TextBox接收频率.Text
                    TextBox差频值.Text = String.Format("{0:000.00000}", 0.0)
                    ComboBox差频方向.SelectedIndex = 0
                Else
                    TextBox发射频率.Text = String.Format("{0:000.00000}", SFTFreq)
                End If
        End Select
    End Sub

    Private Sub TextBox差频值_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox差频值.LostFocus
        Dim SFTFreq As Double
        If TextBox差频值.Text = "" Then
            SFTFreq = 0
        Else
            SFTFreq = StringConvertToDouble(TextBox差频值.Text)
            ' The offset is held within SFTMinFreq to SFTMaxFreq before it is reformatted below.
            SFTFreq = Freq_Change_Value(SFTFreq, SFTMaxFreq, SFTMinFreq)
        End If
        TextBox差频值.Text = String.Format("{0:000.00000}", SFTFreq)
        ' Index 0 leaves the transmit box as it is.
        Select Case ComboBox差频方向.SelectedIndex
            Case 0 '=
            Case 2 '-
                SFTFreq = StringConvertToDouble(TextBox接收频率.Text) - SFTFreq
                SFTFreq = Freq_Change_Value(SFTFreq, MaxFreq, MinFreq)
                TextBox发射频率.Text = String.Format("{0:000.00000}", SFTFreq)
            Case 1 '+
                SFTFreq = StringConvertToDouble(TextBox接收频率.Text) + SFTFreq
                SFTFreq = Freq_Change_Value(SFTFreq, MaxFreq, MinFreq)
                TextBox发射频率.Text = String.Format("{0:000.00000}", SFTFreq)
        End Select
        ' As in ComboBox差频方向_LostFocus, a transmit frequency outside the range (0) drops the
        ' channel back to simplex.
        If ComboBox差频方向.SelectedIndex <> 0 And 0 = SFTFreq Then
            TextBox发射频率.Text = TextBox接收频率.Text
            TextBox差频值.Text = String.Format("{0:000.00000}", 0.0)
            ComboBox差频方向.SelectedIndex = 0
        End If
    End Sub

    Private Sub TextBoxPTTID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxPTTID.KeyPress
        ' Accepts only DTMF characters: digits, # and *, A to D in either case, and backspace.
        ' Handled = True discards every other key.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = "#" Or e.KeyChar = "*" Or e.KeyChar = "A" Or e.KeyChar = "B" Or e.KeyChar = "C" Or e.KeyChar = "D" Or e.KeyChar = ControlChars.Back Or e.KeyChar = "a" Or e.KeyChar = "b" Or e.KeyChar = "c" Or e.KeyChar = "d" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

End Class
