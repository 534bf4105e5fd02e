' Stand-in for the board, a device that is not rebuilt here. It holds the far ends of the tester's
' COM1 (command link, RS-232C echo), COM2 (USB device port, echo) and UDP port 50001 (Ethernet
' echo), and answers from its own state. Options, as name=value:
'   com1, com2   the far ends of the two serial lines (default board1, board2)
'   address      the board's address for UDP (default 127.0.0.2)
'   battery 0|1, temp N, dipsw N (bits 0..4 set = OFF), usbm 0|1|2, sdc 0|1
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Board

    Private Const STX As Byte = &H2, ETX As Byte = &H3, ACK As Byte = &H6, NAK As Byte = &H15

    Private ReadOnly Opt As New Dictionary(Of String, String) From {
        {"com1", "board1"}, {"com2", "board2"}, {"address", "127.0.0.2"},
        {"battery", "1"}, {"temp", "25"}, {"dipsw", "0"}, {"usbm", "1"}, {"sdc", "1"}}

    ' Per test id: running, status replies left (0 = until stopped), where its passes are counted.
    Private ReadOnly Running(31) As Boolean
    Private ReadOnly Remaining(31) As Integer
    Private ReadOnly PassAt(31) As Integer
    Private TestDataWritten As Boolean
    Private ClockOffset As TimeSpan

    Sub Main(args As String())
        For Each arg In args
            Dim pair = arg.Split("="c)
            Opt(pair(0)) = pair(1)
        Next
        Dim threads() As Thread = {New Thread(AddressOf CommandLink), New Thread(AddressOf UsbEcho), New Thread(AddressOf UdpEcho)}
        For Each t In threads
            t.Start()
        Next
        For Each t In threads
            t.Join()
        Next
    End Sub

    Private Function Sum(data() As Byte, first As Integer, last As Integer) As Byte
        Dim total As Integer
        For i = first To last
            total += data(i)
        Next
        Return total Mod 256
    End Function

    Private Function FrameLength(cmd As Byte) As Integer
        Select Case cmd
            Case &H31 : Return 13
            Case &H32, &H34 : Return 5
            Case &H33, &H36 : Return 4
            Case &H35 : Return 67
            Case &H37, &H38 : Return 12
        End Select
        Return 0
    End Function

    Private Sub CommandLink()
        Dim port As New FileStream(Opt("com1"), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim buf As New List(Of Byte)
        Dim chunk(4095) As Byte
        Do
            Dim n = port.Read(chunk, 0, chunk.Length)
            buf.AddRange(chunk.Take(n))
            Do While buf.Count > 0
                ' During the RS-232C test everything is echoed but a command frame, which ends it.
                Dim frameStart = buf(0) = STX AndAlso (buf.Count = 1 OrElse FrameLength(buf(1)) > 0)
                If Running(&H13) AndAlso Not frameStart Then
                    Send(port, buf.ToArray())
                    buf.Clear()
                ElseIf Not frameStart Then
                    buf.RemoveAt(0) ' a lone ACK or NAK after a reply, or noise
                ElseIf buf.Count < 2 OrElse buf.Count < FrameLength(buf(1)) Then
                    Exit Do
                Else
                    Dim frame = buf.GetRange(0, FrameLength(buf(1))).ToArray()
                    buf.RemoveRange(0, frame.Length)
                    Running(&H13) = False
                    Send(port, Answer(frame))
                End If
            Loop
        Loop
    End Sub

    Private Sub Send(port As FileStream, data() As Byte)
        port.Write(data, 0, data.Length)
        port.Flush()
    End Sub

    Private Function Answer(frame() As Byte) As Byte()
        Dim last = frame.Length - 1
        If frame(last - 1) <> ETX OrElse frame(last) <> Sum(frame, 1, last - 1) Then Return {NAK}
        Dim id = frame(2)
        Select Case frame(1)
            Case &H31
                Dim clock As DateTime ' a calendar write whose fields make no date and time is refused
                If id = &H9 AndAlso Not DateTime.TryParseExact(String.Join(" ", 2000 + frame(3), frame(4), frame(5), frame(6), frame(7), frame(8)), "yyyy M d H m s", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, clock) Then Return {NAK}
                Running(id) = True
                Remaining(id) = 0
                PassAt(id) = 0
                Select Case id
                    Case &H5, &H6, &H10, &H12 ' SDRAM, EEPROM, USB memory, SD card: count, lowest byte first
                        Remaining(id) = frame(3) + frame(4) * 256 + frame(5) * 65536 + frame(6) * 16777216
                        PassAt(id) = If(id = &H5, 91, If(id = &H6, 103, If(id = &H10, 155, 171)))
                    Case &H2 ' RTC test data write
                        TestDataWritten = True
                        Remaining(id) = 1
                    Case &H8 ' RTC test data verify: RTC OK after a write, verify NG before any
                        Remaining(id) = 1
                        PassAt(id) = If(TestDataWritten, 127, 131)
                    Case &H9 ' write calendar: yy mm dd hh mm ss
                        ClockOffset = clock - DateTime.Now
                        Remaining(id) = 1
                    Case &HB ' WDT
                        Remaining(id) = 1
                End Select
                Return {ACK}
            Case &H32
                Running(id) = False
                Return {ACK}
            Case &H33
                Return Status()
        End Select
        Return {NAK}
    End Function

    Private Function Status() As Byte()
        Dim r(208) As Byte
        r(0) = ACK : r(1) = STX : r(2) = &H33 : r(207) = ETX
        For id = 0 To 19
            If Running(id) Then
                r(2 + id) = 1
                If PassAt(id) > 0 Then r(PassAt(id)) = 1
                If Remaining(id) > 0 Then
                    Remaining(id) -= 1
                    Running(id) = Remaining(id) > 0
                End If
            End If
        Next
        Dim clock = DateTime.Now + ClockOffset
        r(135) = clock.Day : r(136) = clock.Month : r(137) = clock.Year Mod 256 : r(138) = clock.Year \ 256
        r(140) = clock.Second : r(141) = clock.Minute : r(142) = clock.Hour
        r(143) = CInt(Opt("battery"))
        BitConverter.GetBytes(CInt(Opt("temp"))).CopyTo(r, 147)
        r(151) = CInt(Opt("dipsw"))
        r(199) = CInt(Opt("usbm"))
        r(203) = CInt(Opt("sdc"))
        r(208) = Sum(r, 2, 207)
        Return r
    End Function

    Private Sub UsbEcho()
        Dim port As New FileStream(Opt("com2"), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim chunk(4095) As Byte
        Do
            Dim n = port.Read(chunk, 0, chunk.Length)
            port.Write(chunk, 0, n)
            port.Flush()
        Loop
    End Sub

    Private Sub UdpEcho()
        Dim s As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        s.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        s.Bind(New IPEndPoint(IPAddress.Parse(Opt("address")), 50001))
        Dim data(65535) As Byte
        Dim from As EndPoint = New IPEndPoint(IPAddress.Any, 0)
        Do
            Dim n = s.ReceiveFrom(data, from)
            s.SendTo(data, n, SocketFlags.None, from)
        Loop
    End Sub

End Module
