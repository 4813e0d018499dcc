' RADIO STAND-IN: not the radio, a device stand-in for running and testing the program without
' one. It sits on the far end of the serial link (a socat pty pair, see radio-up.sh) and answers
' the frames of RADIO-LINK.md for real, with an 8200-byte memory image kept in a file (all FF
' when new). The file is loaded at each handshake and saved on a close with Restart, so it is the
' radio's memory between sessions. One line is printed per frame.
'
' Usage: mono RadioStandIn.exe [pty path, default /tmp/radio] [image file, default /tmp/radio.img]
Imports System.IO

Module RadioStandIn
    Const C_DataTABSum As Integer = &H2008
    Const C_UART_COM_START As Byte = &HA3
    Const C_UART_COM_TRUE As Byte = &HA2
    Const C_UART_COM_ERROR As Byte = &HA1
    Const C_UART_COM_WRITEDATA As Byte = &H55
    Const C_UART_COM_READDATA As Byte = &H52
    Const C_UART_COM_CLOSE As Byte = &H53
    Const C_UART_COM_Restart As Byte = 1
    Const C_PasswordAddress As Integer = &HAC

    Dim Image(C_DataTABSum - 1) As Byte
    Dim ImagePath As String
    ' Two streams on the pty: a FileStream that has read ahead discards its buffer when written to
    ' on a device it cannot seek.
    Dim PortIn As FileStream
    Dim PortOut As FileStream

    Function Main(ByVal args() As String) As Integer
        Dim PortPath As String = If(args.Length > 0, args(0), "/tmp/radio")
        ImagePath = If(args.Length > 1, args(1), "/tmp/radio.img")
        If Not File.Exists(ImagePath) Then
            For i As Integer = 0 To Image.Length - 1
                Image(i) = &HFF
            Next
            File.WriteAllBytes(ImagePath, Image)
        End If
        PortIn = New FileStream(PortPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 64)
        PortOut = New FileStream(PortPath, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 64)
        Console.WriteLine("radio stand-in on {0}, image {1}", PortPath, ImagePath)

        Dim InSession As Boolean = False
        Do
            Dim Com As Integer = PortIn.ReadByte()
            If Com < 0 Then
                Console.WriteLine("port closed, stand-in ends")
                Return 0
            End If
            Select Case Com
                Case C_UART_COM_START
                    Dim Pass() As Byte = Take(3)
                    LoadImage()
                    Dim Own() As Byte = {Image(C_PasswordAddress), Image(C_PasswordAddress + 1), Image(C_PasswordAddress + 2)}
                    ' Accepted: its own password, no password set (FF FF FF), or "520" (sent for a
                    ' password read).
                    InSession = Same(Pass, Own) OrElse Same(Own, New Byte() {&HFF, &HFF, &HFF}) _
                                OrElse Same(Pass, New Byte() {Asc("5"), Asc("2"), Asc("0")})
                    Answer(New Byte() {If(InSession, C_UART_COM_TRUE, C_UART_COM_ERROR)})
                    Console.WriteLine("handshake {0} -> {1}", HexText(Pass), If(InSession, "A2 accepted", "A1 wrong password"))
                Case C_UART_COM_READDATA
                    Dim Head() As Byte = Take(3)
                    Dim Address As Integer = Head(0) * 256 + Head(1)
                    If Not InSession Or Address + Head(2) > C_DataTABSum Then
                        Console.WriteLine("read {0:X4} +{1}: refused, no answer", Address, Head(2))
                    Else
                        Dim Frame(3 + Head(2)) As Byte
                        Frame(0) = C_UART_COM_READDATA
                        Array.Copy(Head, 0, Frame, 1, 3)
                        Array.Copy(Image, Address, Frame, 4, Head(2))
                        Answer(Frame)
                        Console.WriteLine("read {0:X4} +{1}", Address, Head(2))
                    End If
                Case C_UART_COM_WRITEDATA
                    Dim Head() As Byte = Take(3)
                    Dim Address As Integer = Head(0) * 256 + Head(1)
                    Dim Data() As Byte = Take(Head(2))
                    If Not InSession Or Address + Head(2) > C_DataTABSum Then
                        Console.WriteLine("write {0:X4} +{1}: refused, no answer", Address, Head(2))
                    Else
                        Array.Copy(Data, 0, Image, Address, Data.Length)
                        Answer(New Byte() {C_UART_COM_TRUE})
                        Console.WriteLine("write {0:X4} +{1}", Address, Head(2))
                    End If
                Case C_UART_COM_CLOSE
                    Dim x As Integer = Take(1)(0)
                    If InSession And x = C_UART_COM_Restart Then
                        File.WriteAllBytes(ImagePath, Image)
                        Console.WriteLine("close restart: image saved to {0}", ImagePath)
                    Else
                        Console.WriteLine("close {0}: image not saved", x)
                    End If
                    InSession = False
                Case Else
                    Console.WriteLine("stray byte {0:X2} ignored", Com)
            End Select
        Loop
    End Function

    ' The file is the radio's memory; a short or missing file reads as FF past its end.
    Sub LoadImage()
        Dim Saved() As Byte = If(File.Exists(ImagePath), File.ReadAllBytes(ImagePath), New Byte() {})
        For i As Integer = 0 To Image.Length - 1
            Image(i) = If(i < Saved.Length, Saved(i), CByte(&HFF))
        Next
    End Sub

    Function Take(ByVal Count As Integer) As Byte()
        Dim Data(Count - 1) As Byte
        Dim Got As Integer = 0
        While Got < Count
            Dim n As Integer = PortIn.Read(Data, Got, Count - Got)
            If n <= 0 Then Throw New EndOfStreamException("port closed mid-frame")
            Got += n
        End While
        Return Data
    End Function

    Sub Answer(ByVal Frame() As Byte)
        PortOut.Write(Frame, 0, Frame.Length)
        PortOut.Flush()
    End Sub

    Function Same(ByVal a() As Byte, ByVal b() As Byte) As Boolean
        Return a(0) = b(0) AndAlso a(1) = b(1) AndAlso a(2) = b(2)
    End Function

    Function HexText(ByVal Data() As Byte) As String
        Return BitConverter.ToString(Data).Replace("-", " ")
    End Function
End Module
