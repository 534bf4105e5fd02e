' Runs a hardware test bench from the form over two serial ports and one UDP socket. On load it
' lists the serial ports, gives both ports the same settings and opens them, binds a UDP client on
' port 50001, and starts a 100 ms timer and three endless background threads. Com_Thread serves
' one command at a time through the shared strCmd, binPrm and strRsp fields, framing each command
' as STX, command byte, parameters, ETX and checksum, and then checks the reply. Udp_Thread drives
' Test_0F, a step machine that echoes 256-byte blocks to the board and counts good, mismatched and
' missing replies. When the run count is reached, Test_0F asks Com_Thread for command "2". All
' state is in plain Shared fields with no locking, and intCmdSt decides which user holds the
' command channel.
Imports System.Threading
Imports System.IO.Ports


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' comPort is the port that comCmd_Send reopens and writes to. In this code usbPort is only
    ''' configured and opened here.
    ''' </summary>
    Shared comPort As System.IO.Ports.SerialPort = New SerialPort()
    Shared usbPort As System.IO.Ports.SerialPort = New SerialPort()

    Shared alarmTimer As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Arrays declared with (256) hold 257 bytes, indexed 0 to 256. binPrm carries the parameters
    ''' for the next strCmd, and command "5" reads 63 of them.
    ''' </summary>
    Shared binPrm(256) As Byte
    Shared sndData(256) As Byte
    ''' <summary>
    ''' The reply buffer for comCmd_Send. The longest reply, for command "3", fills indices 0 to
    ''' 208.
    ''' </summary>
    Shared rcvData(256) As Byte
    Shared sndUsbData(256) As Byte
    Shared rcvUsbData(256) As Byte
    ''' <summary>
    ''' sndUdpData holds the 256-byte test pattern. udp_rcv_callback replaces rcvUdpData with the
    ''' received array, but only when its length matches the sent length.
    ''' </summary>
    Shared sndUdpData(256) As Byte
    Shared rcvUdpData(256) As Byte

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '----- find COM post 
        Dim compts() As String = System.IO.Ports.SerialPort.GetPortNames()
        ' UBound of an empty array is -1, so with no ports present the loop body never runs.
        Dim LastPortIndex As Integer = UBound(compts)
        Dim i As Integer
        For i = 0 To LastPortIndex
            ' Both combo boxes get the same list in the same order, so an index means the same
            ' port in each.
            ComboBox1.Items.Insert(i, compts(i))
            ComboBox2.Items.Insert(i, compts(i))
        Next i

        ' These default names are not taken from the list above.
        strComPort_com = "COM1"
        strComPort_usb = "COM2"

        comPort.DtrEnable = False
        comPort.RtsEnable = False
        comPort.BaudRate = 115200
        comPort.DataBits = 8
        comPort.Handshake = System.IO.Ports.Handshake.None
        ' Both ports use 115200 baud, 8 data bits, even parity and 1 stop bit, and the device must
        ' use the same settings.
        comPort.Parity = System.IO.Ports.Parity.Even
        comPort.StopBits = System.IO.Ports.StopBits.One
        comPort.PortName = strComPort_com
        comPort.ReadBufferSize = 4096
        ' comCmd_Send checks BytesToRead before it calls Read, so this 100 ms timeout only matters
        ' if fewer bytes arrive than were counted.
        comPort.ReadTimeout = 100
        comPort.WriteBufferSize = 2048

        usbPort.DtrEnable = False
        usbPort.RtsEnable = False
        usbPort.BaudRate = 115200
        usbPort.DataBits = 8
        usbPort.Handshake = System.IO.Ports.Handshake.None
        usbPort.Parity = System.IO.Ports.Parity.Even
        usbPort.StopBits = System.IO.Ports.StopBits.One
        usbPort.PortName = strComPort_usb
        usbPort.ReadBufferSize = 4096
        usbPort.ReadTimeout = 100
        usbPort.WriteBufferSize = 2048

        ' An open failure is swallowed. If comPort fails to open, usbPort is not attempted,
        ' because control leaves the Try. The Finally block still runs, so the UDP socket, the
        ' timer and the threads start either way, and comCmd_Send reopens comPort later.
        Try
            comPort.Open()
            comPort.DiscardInBuffer()
            comPort.DiscardOutBuffer()

            usbPort.Open()
            usbPort.DiscardInBuffer()
            usbPort.DiscardOutBuffer()

        Catch

        Finally

            blnTestSt = False
            intCoverFuncOpCt = 0
            intCoverFuncCt = 0


            udp_State = New UDPState()
            udp_State.e = New System.Net.IPEndPoint(System.Net.IPAddress.Any, 50001)
            ' The one socket both sends to the board on port 50001 and receives its echoes. An
            ' exception here leaves Load before the threads below are started.
            udp_State.u = New System.Net.Sockets.UdpClient(udp_State.e)

            ' A Windows Forms timer raises Tick on the UI thread, here every 100 ms.
            AddHandler alarmTimer.Tick, AddressOf AlarmTimer_Event
            alarmTimer.Interval = 100
            alarmTimer.Start()

            'test input parameter setup

            blnTest0F = False
            ' While the step is 0, Test_0F returns at once. It stays idle until the step is set to
            ' 1 or higher.
            intTest0F_step = 0
            intTest0F_ok = 0
            intTest0F_verify = 0
            intTest0F_non_rsp = 0
            intTest0F_retry = 0

            blnTest11 = False
            intTest11_step = 0
            intTest11_ok = 0
            intTest11_verify = 0
            intTest11_non_rsp = 0
            intTest11_retry = 0

            blnTest13 = False
            intTest13_ok = 0
            intTest13_verify = 0
            intTest13_non_rsp = 0

            ' An intCmdSt of 0 means nobody holds the command channel, and an empty strCmd means
            ' no command is queued.
            intCmdSt = 0
            strCmd = ""
            ' The threads start only after all the shared counters and flags above have been set.
            comThread.Start()
            usbThread.Start()
            udpThread.Start()

        End Try
    End Sub


    ''' <summary>
    ''' Each Test_0F call advances its step machine by at most one step. The 300-call timeout in
    ''' step 3 is therefore at least about 3 s.
    ''' </summary>
    Private Shared Sub Udp_Thread()

        Do
            Thread.Sleep(10)
            Test_0F()
        Loop

    End Sub

    ''' <summary>
    ''' Calls Test_11 about every 10 ms for as long as the process runs.
    ''' </summary>
    Private Shared Sub Usb_Thread()

        Do
            Thread.Sleep(10)
            Test_11()
        Loop

    End Sub

    Private Shared Sub Com_Thread()


        Do

            ' While blnTest13 is set, queued commands in strCmd are not served. Otherwise a caller
            ' fills binPrm, clears strRsp and then sets strCmd. This thread answers "OK" or "NG"
            ' within about 100 ms plus the command time.
            If blnTest13 = False Then
                ' This sleep sets the polling rate, so a queued command waits up to about 100 ms
                ' before it is sent.
                Thread.Sleep(100)

                If strCmd <> "" Then

                    ' Clearing strCmd marks the request as done, so it is sent only once. It is
                    ' cleared before the answer, which lets the caller queue its next command.
                    If comCmd_Send(strCmd) = True Then
                        strCmd = ""
                        strRsp = "OK"
                    Else
                        strCmd = ""
                        strRsp = "NG"
                    End If
                End If
            Else
                Test_13()
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Builds a frame in sndData from the first character of cmd only, and sets sndDataLen and the
    ''' expected reply length rcvDataLen. It then sends the frame, waits up to about 5 s and checks
    ''' the reply with rcvRsp_Chk. It returns False for an unknown command, a timeout, a bad reply
    ''' or any exception.
    ''' </summary>
    Private Shared Function comCmd_Send(ByVal cmd As String) As Boolean

        Dim i As Integer
        Dim intWaitTime As Integer
        Dim compts() As String

        Select Case Mid(cmd, 1, 1)
            Case "1"
                ' Frame layout: STX, the ASCII command byte (&H31 is "1"), 9 parameter bytes, ETX,
                ' then a checksum over indices 1 to 11, which covers the command through ETX and
                ' leaves out STX. That makes 13 bytes, and the reply is a lone ACK.
                sndDataLen = 13
                sndData(0) = STX
                sndData(1) = &H31
                sndData(2) = binPrm(0)
                sndData(3) = binPrm(1)
                sndData(4) = binPrm(2)
                sndData(5) = binPrm(3)
                sndData(6) = binPrm(4)
                sndData(7) = binPrm(5)
                sndData(8) = binPrm(6)
                sndData(9) = binPrm(7)
                sndData(10) = binPrm(8)
                sndData(11) = ETX
                sndData(12) = sum_Make(sndData, 1, 11)
                rcvDataLen = 1

            Case "2"
                sndDataLen = 5
                sndData(0) = STX
                sndData(1) = &H32
                sndData(2) = binPrm(0)
                sndData(3) = ETX
                sndData(4) = sum_Make(sndData, 1, 3)
                rcvDataLen = 1

            Case "3"
                sndDataLen = 4
                sndData(0) = STX
                sndData(1) = &H33
                sndData(2) = ETX
                sndData(3) = sum_Make(sndData, 1, 2)
                ' The expected reply is 209 bytes: ACK, then a 208-byte frame that rcvRsp_Chk
                ' verifies.
                rcvDataLen = 209

            Case "4"
                sndDataLen = 5
                sndData(0) = STX
                sndData(1) = &H34
                sndData(2) = binPrm(0)
                sndData(3) = ETX
                sndData(4) = sum_Make(sndData, 1, 3)
                rcvDataLen = 1

            Case "5"
                ' The count is 2 header bytes, 63 parameters, ETX and the checksum, which gives
                ' 67.
                sndDataLen = 67
                sndData(0) = STX
                sndData(1) = &H35
                For i = 0 To 62
                    sndData(2 + i) = binPrm(0 + i)
                Next
                sndData(65) = ETX
                sndData(66) = sum_Make(sndData, 1, 65)
                rcvDataLen = 1

            Case "6"
                sndDataLen = 4
                sndData(0) = STX
                sndData(1) = &H36
                sndData(2) = ETX
                sndData(3) = sum_Make(sndData, 1, 2)
                ' The expected reply is 85 bytes: ACK, then an 84-byte frame.
                rcvDataLen = 85

            Case "7"
                sndDataLen = 12
                sndData(0) = STX
                sndData(1) = &H37
                For i = 0 To 7
                    sndData(2 + i) = binPrm(0 + i)
                Next
                sndData(10) = ETX
                sndData(11) = sum_Make(sndData, 1, 10)
                rcvDataLen = 1

            Case "8"
                sndDataLen = 12
                sndData(0) = STX
                sndData(1) = &H38
                For i = 0 To 7
                    sndData(2 + i) = binPrm(0 + i)
                Next
                sndData(10) = ETX
                sndData(11) = sum_Make(sndData, 1, 10)
                ' The expected reply is 9 bytes: ACK, STX, the command byte, 4 data bytes at
                ' indices 3 to 6, ETX at 7 and the checksum at 8.
                rcvDataLen = 9

            Case Else
                ' The port is not touched, and Com_Thread answers "NG".
                comCmd_Send = False
                Exit Function

        End Select

        Try

            ' Reopens the port after an earlier failure, such as when the Catch below has closed
            ' it, and then allows 100 ms to settle.
            If comPort.IsOpen = False Then
                comPort.Open()
                Thread.Sleep(100)
            End If

            ' Discarding stale bytes makes the reply start at rcvData(0), which rcvRsp_Chk relies
            ' on.
            comPort.DiscardInBuffer()
            comPort.DiscardOutBuffer()
            comPort.Write(sndData, 0, sndDataLen)

            intWaitTime = 500
            ' Polls every 10 ms, up to 500 times, and reads as soon as the full expected length is
            ' buffered. Read stores the count it actually read back into rcvDataLen.
            For i = 1 To intWaitTime
                Thread.Sleep(10)
                If comPort.BytesToRead >= rcvDataLen Then
                    rcvDataLen = comPort.Read(rcvData, 0, rcvDataLen)
                    Exit For
                End If
            Next

            ' After Exit For, i holds the poll number, and a finished loop leaves i at 501. So
            ' only a reply seen by the 499th poll passes this test, and one seen on the 500th is
            ' treated as no reply.
            If i < intWaitTime Then

                If rcvRsp_Chk(cmd) = True Then
                    ' Only replies longer than the single ACK byte are acknowledged. A failed
                    ' check always gets a single NAK.
                    If rcvDataLen > 1 Then
                        sndData(0) = ACK
                        comPort.Write(sndData, 0, 1)
                    End If
                    comCmd_Send = True
                Else
                    sndData(0) = NAK
                    comPort.Write(sndData, 0, 1)
                    comCmd_Send = False
                End If
                Exit Function
            End If
            comCmd_Send = False

        Catch

            ' After an exception, comPort is closed if any listed port name starts with
            ' strComPort_com, so the next call reopens it. This is a prefix match, so "COM1" also
            ' matches "COM10".
            compts = System.IO.Ports.SerialPort.GetPortNames()
            Dim LastPortIndex As Integer = UBound(compts)
            Dim k As Integer
            For k = 0 To LastPortIndex
                If compts(k).IndexOf(strComPort_com) = 0 Then
                    comPort.Close()
                End If
            Next k
            comCmd_Send = False

        End Try

    End Function


    ''' <summary>
    ''' Single-byte replies need only ACK. Longer replies need ACK at 0, then STX, the echoed
    ''' command byte at 2, ETX, and a checksum over index 2 through ETX. For command "8" the sum of
    ''' rcvData(2..7) mod 256 must equal rcvData(8).
    ''' </summary>
    Private Shared Function rcvRsp_Chk(ByVal cmd As String) As Boolean

        Select Case Mid(cmd, 1, 1)
            Case "1", "2", "4", "5", "7"
                If rcvData(0) <> ACK Then
                    rcvRsp_Chk = False
                Else
                    rcvRsp_Chk = True
                End If
            Case "3"
                ' Or evaluates every operand, but all of these indices lie inside the 257-byte
                ' buffer.
                If rcvData(0) <> ACK Or rcvData(1) <> STX Or rcvData(2) <> &H33 Or rcvData(207) <> ETX Then
                    rcvRsp_Chk = False
                ElseIf rcvData(208) <> sum_Make(rcvData, 2, 207) Then
                    rcvRsp_Chk = False
                Else
                    rcvRsp_Chk = True
                End If

            Case "6"
                If rcvData(0) <> ACK Or rcvData(1) <> STX Or rcvData(2) <> &H36 Or rcvData(83) <> ETX Then
                    rcvRsp_Chk = False
                ElseIf rcvData(84) <> sum_Make(rcvData, 2, 83) Then
                    rcvRsp_Chk = False
                Else
                    rcvRsp_Chk = True
                End If

            Case "8"
                If rcvData(0) <> ACK Or rcvData(1) <> STX Or rcvData(2) <> &H38 Or rcvData(7) <> ETX Then
                    rcvRsp_Chk = False
                ElseIf rcvData(8) <> sum_Make(rcvData, 2, 7) Then
                    rcvRsp_Chk = False
                Else
                    rcvRsp_Chk = True
                End If
            Case Else
                rcvRsp_Chk = False
        End Select

    End Function

    ''' <summary>
    ''' Combines the bytes little-endian, with byt1 lowest. For example 1, 2, 0, 0 gives 1 + 2 × 256
    ''' = 513. The Long literals keep the products from overflowing Integer, and the largest result,
    ''' 4294967295, fits UInt32.
    ''' </summary>
    Private Shared Function Byte4_to_Int(ByVal byt1 As Byte, ByVal byt2 As Byte, ByVal byt3 As Byte, ByVal byt4 As Byte) As UInt32

        Byte4_to_Int = byt4 * 16777216L
        Byte4_to_Int = Byte4_to_Int + byt3 * 65536L
        Byte4_to_Int = Byte4_to_Int + byt2 * 256L
        Byte4_to_Int = Byte4_to_Int + byt1

    End Function

    ''' <summary>
    ''' Adds the bytes from intDataStart to intDataEnd inclusive and keeps the low 8 bits. For
    ''' example 200 + 100 = 300 gives 44. An Integer sum cannot overflow over at most 257 bytes.
    ''' </summary>
    Private Shared Function sum_Make(ByVal binData() As Byte, ByVal intDataStart As Integer, ByVal intDataEnd As Integer) As Byte

        Dim i As Integer
        Dim intSum As Integer

        intSum = 0
        For i = intDataStart To intDataEnd
            intSum = intSum + binData(i)
        Next

        sum_Make = intSum Mod 256

    End Function

    ''' <summary>
    ''' Counters saturate at 999999999 instead of wrapping. AddCounter caps the same way, and two
    ''' capped inputs sum to under 2 × 10^9, which fits Integer.
    ''' </summary>
    Private Shared Function IncrementCounter(ByVal ct As Integer) As Integer

        IncrementCounter = ct + 1
        If IncrementCounter > 999999999 Then IncrementCounter = 999999999

    End Function

    Private Shared Function AddCounter(ByVal ct1 As Integer, ByVal ct2 As Integer) As Integer

        AddCounter = ct1 + ct2

        If AddCounter > 999999999 Then AddCounter = 999999999

    End Function

    ''' <summary>
    ''' Runs when a BeginReceive started by Test_0F completes, and sets rcvUdpDataLen, which step 3
    ''' polls.
    ''' </summary>
    Private Shared Sub udp_rcv_callback(ByVal AR As IAsyncResult)

        Dim u As System.Net.Sockets.UdpClient = DirectCast(AR.AsyncState, UDPState).u
        Dim e As System.Net.IPEndPoint = DirectCast(AR.AsyncState, UDPState).e
        Dim buffer() As Byte
        ' A failed receive, such as on a reset or closed socket, leaves rcvUdpDataLen as it is, so
        ' the waiting step times out and sends again.
        Try
            buffer = u.EndReceive(AR, e)
        Catch
            Exit Sub
        End Try
        ' The length is always recorded, but the data is kept only on an exact match. A 100-byte
        ' datagram sets the length to 100, not 256, so step 3 keeps waiting until its timeout.
        rcvUdpDataLen = buffer.Length
        If rcvUdpDataLen = sndUdpDataLen Then
            rcvUdpData = buffer
        End If

    End Sub

    '-----Ethernet test
    Private Shared Sub Test_0F()

        ' The step machine goes: 1 fills the pattern, 2 sends a block and starts a receive, 3
        ' waits for an echo of the same length, 4 compares the echo and advances the pattern, 5
        ' counts the block and may end the run, and 6 handles exceptions.
        Dim i As Integer
        Dim j As Integer

        Try
            Select Case intTest0F_step
                Case 0
                    Exit Sub

                Case 1
                    For i = 0 To 255
                        ' The first block is the bytes 0 to 255 in order.
                        sndUdpData(i) = i
                    Next i
                    intTest0F_step = 2

                Case 2

                    sndUdpDataLen = 256
                    rcvUdpDataLen = 0
                    intUdpTimeOut = 300
                    intUdpTimeCount = 0
                    ' The resend counter starts again at 0 for every new block sent from step 2.
                    intTest0F_snd_retry = 0

                    udp_State.u.Send(sndUdpData, sndUdpDataLen, My.Settings.BoardAddress, 50001)
                    udp_State.u.BeginReceive(New AsyncCallback(AddressOf udp_rcv_callback), udp_State)
                    ' Reset only after a send that did not throw, so that step 6 counts failures.
                    intTest0F_retry = 0
                    intTest0F_step = 3

                Case 3
                    If sndUdpDataLen = rcvUdpDataLen Then
                        intTest0F_step = 4

                    Else

                        intUdpTimeCount = intUdpTimeCount + 1

                        If intUdpTimeCount >= intUdpTimeOut Then

                            ' Resends happen while snd_retry is 0 to 3, which is four resends. The
                            ' fifth timeout counts a non-response, and step 2 sends the same
                            ' pattern again, because the pattern only advances on a match.
                            If intTest0F_snd_retry > 3 Then
                                intTest0F_non_rsp = IncrementCounter(intTest0F_non_rsp)
                                intTest0F_ct = IncrementCounter(intTest0F_ct)
                                intTest0F_step = 2

                            Else

                                intTest0F_snd_retry = IncrementCounter(intTest0F_snd_retry)

                                sndUdpDataLen = 256
                                rcvUdpDataLen = 0
                                intUdpTimeOut = 300
                                intUdpTimeCount = 0
                                intTest0F_retry = 0

                                udp_State.u.Send(sndUdpData, sndUdpDataLen, My.Settings.BoardAddress, 50001)
                                udp_State.u.BeginReceive(New AsyncCallback(AddressOf udp_rcv_callback), udp_State)
                                intTest0F_step = 3

                            End If
                        End If

                    End If

                Case 4
                    For i = 0 To 255
                        If sndUdpData(i) <> rcvUdpData(i) Then

                            ' After four resends, a mismatch counts as a verify error and the
                            ' block is counted in step 5 without advancing the pattern.
                            If intTest0F_snd_retry > 3 Then
                                intTest0F_verify = IncrementCounter(intTest0F_verify)
                                intTest0F_step = 5

                            Else

                                intTest0F_snd_retry = IncrementCounter(intTest0F_snd_retry)

                                sndUdpDataLen = 256
                                rcvUdpDataLen = 0
                                intUdpTimeOut = 300
                                intUdpTimeCount = 0
                                intTest0F_retry = 0

                                udp_State.u.Send(sndUdpData, sndUdpDataLen, My.Settings.BoardAddress, 50001)
                                udp_State.u.BeginReceive(New AsyncCallback(AddressOf udp_rcv_callback), udp_State)
                                intTest0F_step = 3

                            End If
                            Exit Sub
                        End If
                    Next
                    intTest0F_ok = IncrementCounter(intTest0F_ok)

                    ' Each byte goes up by 1 and wraps from 255 to 0, so after 0..255 the next
                    ' block is 1..255 followed by 0.
                    For j = 0 To 255
                        If sndUdpData(j) = 255 Then
                            sndUdpData(j) = 0
                        Else
                            sndUdpData(j) = sndUdpData(j) + 1
                        End If
                    Next

                    intTest0F_step = 5

                Case 5
                    intTest0F_ct = IncrementCounter(intTest0F_ct)
                    ' The count may pass intTest0F_num on a non-response, so the run ends at or past
                    ' it. A Num of 0 runs until stopped.
                    If intTest0F_num > 0 And intTest0F_ct >= intTest0F_num Then
                        ' Waits for the command channel to be free, then marks it with 4. binPrm
                        ' and strRsp are set before strCmd because Com_Thread acts as soon as
                        ' strCmd is not empty. Both "OK" and "NG" end the wait.
                        Do Until intCmdSt = 0
                            Thread.Sleep(100)
                        Loop
                        intCmdSt = 4
                        binPrm(0) = &HF
                        strRsp = ""
                        strCmd = "2"
                        Do While strRsp = ""
                            Thread.Sleep(100)
                        Loop
                        intCmdSt = 0
                        blnTest0F = False
                        intTest0F_step = 0

                    Else
                        intTest0F_step = 2

                    End If

                Case 6

                    intTest0F_retry = IncrementCounter(intTest0F_retry)
                    If intTest0F_retry > 500 Then
                        intTest0F_retry = 0
                        intTest0F_non_rsp = IncrementCounter(intTest0F_non_rsp)
                        intTest0F_ct = IncrementCounter(intTest0F_ct)
                    End If
                    intTest0F_step = 2

            End Select

        Catch

            ' Any exception moves to step 6, which counts each 501st failure in a row as a
            ' non-response and resends from step 2.
            intTest0F_step = 6

        Finally
            ' Clearing blnTest0F stops the machine on the next call, whatever step it was in, and
            ' step 5 clears the flag itself when a run ends.
            If blnTest0F = False Then
                intTest0F_step = 0
            End If

        End Try

    End Sub

End Class
