''' <summary>
''' Holds program-wide constants, buffers and flags shared by the forms. These cover serial command
''' byte values and lengths, memory addresses and address tables, and a byte image of channel data.
''' They also include the mode flags Form1 sets before opening its read and write dialogs, lookup
''' tables for display characters and alert times, and the Language and Type strings used in
''' messages. Everything is Public in a Module, so any form can read or change these values, and
''' they keep their last values between dialogs.
''' </summary>
Module publicva
    ''' <summary>
    ''' &amp;H2008 is 8200; it sizes Channel_Data_Byte below.
    ''' </summary>
    Public Const C_DataTABSum As Integer = &H2008

    Public Const C_UART_COM_START As Integer = &HA3
    Public Const C_UART_COM_TRUE As Integer = &HA2
    Public Const C_UART_COM_ERROR As Integer = &HA1
    Public Const C_UART_COM_WRITEDATA As Integer = &H55
    Public Const C_UART_COM_READDATA As Integer = &H52
    Public Const C_UART_COM_CLOSE As Integer = &H53
    Public Const C_UART_COM_Restart As Byte = 1
    Public Const C_UART_COM_NotChanged As Byte = 0
    Public Const C_UART_COM_TX As Byte = 2
    Public Const C_UART_COM_RX As Byte = 3
    ''' <summary>
    ''' RS232ByteJS starts at this 16-byte length.
    ''' </summary>
    Public Const C_UART_RWDATALength As Byte = 16
    Public Const C_UART_TIMEOUT As Integer = 300
    Public Const C_PasswordAddress As Integer = &HAC '172
    Public Const C_CHAddress As Integer = &HD40
    Public Const C_FRAddress As Integer = &HD30
    Public Const C_OFFSETAddress As Integer = &HCB8
    Public Const C_CHNameAddress As Integer = &H19C0

    Public Const C_CHSaveTabAddress As Integer = &HCE0
    Public Const C_CHScanAddTabAddress As Integer = &HD00

    ''' <summary>
    ''' Holds 42 addresses, mostly stepping by &amp;H10.
    ''' </summary>
    Public Debug_I2CAddress_TAB() As Integer = {&H80, &H90, &HA0, &HB0, &H120, &H130, &H140, &H150, &H160, &H260, &H270, &H280, _
                                                 &H290, &H2A0, &H2B0, &H2C0, &H2D0, &H2E0, &H2F0, &H300, &H310, &H320, &H330, &H340, _
                                                 &H350, &H360, &H370, &H380, &H390, &H3A0, &H3B0, &H3C0, &H3D0, &H3E0, &H3F0, &H420, _
                                                 &H430, &H460, &H470, &H480, &H490, &H4A0}

    ''' <summary>
    ''' Two entries, both &amp;HA0.
    ''' </summary>
    Public Password_I2CAddress_TAB() As Integer = {&HA0, &HA0}

    Public RS232Time As Integer
    Public Time_Count As Integer
    Public COM_Count As UInt32 = 0
    Public COM_SelectIndex As UInt32 = 0
    Public RS232Com As Byte
    Public Rs232Received_JS As Integer = 1
    ''' <summary>
    ''' Visual Basic array bounds are upper indexes, so each of these buffers has 101 bytes, indexes
    ''' 0 to 100.
    ''' </summary>
    Public Rs232ReceivedBuffer(100) As Byte
    Public Rs232ReceivedBuffer_Index As Integer = 0
    Public Rs232SendBuffer(100) As Byte
    Public ChannelNo As Integer = 0
    Public JianDouValue As Integer = 0
    Public RS232State As Integer = 0
    Public DataTAB_Index As Integer = 0
    Public RS232Page As Byte = 0
    Public RS232Add As Byte = 0
    Public RS232ByteJS As Byte = C_UART_RWDATALength

    Public Channel_Tabl As String = "Channel_Data"
    ''' <summary>
    ''' Indexes 0 to C_DataTABSum, so one byte more than C_DataTABSum.
    ''' </summary>
    Public Channel_Data_Byte(C_DataTABSum) As Byte

    ''' <summary>
    ''' Three bytes, indexes 0 to 2.
    ''' </summary>
    Public Password_Byte_Tab(2) As Byte
    Public EditCellComboBox As ComboBox
    Public F_KeyPress As Boolean
    ''' <summary>
    ''' The TX list has nine entries; the RX list has ten and starts with 0.
    ''' </summary>
    Public TX_Alert_Time() As Byte = {3, 5, 10, 20, 30, 60, 120, 240, 255}
    Public RX_Alert_Time() As Byte = {0, 3, 5, 10, 20, 30, 60, 120, 240, 255}
    ''' <summary>
    ''' Form1's handlers leave exactly one of these four True before opening a dialog.
    ''' </summary>
    Public F_Debugging As Boolean = False
    Public F_Debugging_Type As Boolean = False
    Public F_WritePassword As Boolean = False
    Public F_ReadPassword As Boolean = False
    Public F_ReadSerialNo As Boolean = False
    Public F_COM_TrueOrFalse As Boolean = False
    Public F_RS232_End As Boolean = False
    Public F_None As Boolean = False
    ''' <summary>
    ''' Picks the frequency byte layout: False is BCD, most significant byte first.
    ''' </summary>
    Public G_FGet_Freq As Boolean = False


    ''' <summary>
    ''' 257 entries, indexes 0 to 256.
    ''' </summary>
    Public Temp_TAB(256) As Integer
    ''' <summary>
    ''' 44 entries: indexes 0-9 are digits, 10-35 are A-Z, and 36-43 are punctuation and a space, so
    ''' index 10 gives "A".
    ''' </summary>
    Public ASCII_TAB() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "-", "+", "*", "/", "?", ".", "#", " "}
    ''' <summary>
    ''' 16 entries; index 14 is "*" and index 15 is "#".
    ''' </summary>
    Public DTMF_Disp_TBL() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "*", "#"}
    Public CHNameColumnIndex As UInt32

    ''' <summary>
    ''' Form1 handles "en", "zh-CHS" and "zh-CHT", and shows Type as its message box title.
    ''' </summary>
    Public Language As String = "en"
    Public Type As String = "LS-747"
End Module
