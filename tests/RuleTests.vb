Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' The rules and error paths that the jobs rest on; where the stand-in would never answer so, the
' test plays the far end itself.
<Collection("Tester")>
Public Class RuleTests

    ''' <summary>
    ''' Holds the tester passed in through the constructor; every form call in this class goes
    ''' through it.
    ''' </summary>
    Private ReadOnly T As Tester

    Public Sub New(tester As Tester)
        T = tester
    End Sub

    ' Shows a status reply made here and reads the form as stsRsp_Disp leaves it.
    Private Function Shown(Of TResult)(setup As Action(Of Byte()), read As Func(Of TResult)) As TResult
        ' The buffer is cleared first, so every byte the setup leaves alone is zero. The read runs
        ' inside the same hold, so no poll can redraw the boxes before they are read.
        Return T.Holding(Function()
                             Dim r As Byte() = Tester.Field("rcvData")
                             Array.Clear(r, 0, r.Length)
                             setup(r)
                             T.CallForm("stsRsp_Disp")
                             Return read()
                         End Function)
    End Function

    Private Function Status(box As String) As String
        Return T.Ctl("TextBox_Status_" & box).Text
    End Function

    <Fact>
    Public Sub BatteryTemperatureAndSwitchesAreShownByTheirBits()
        ' Byte 143 holds the battery state: 2 shows Empty and 1 shows OK.
        Assert.Equal("Empty", Shown(Sub(r) r(143) = 2, Function() Status("Battery")))
        Assert.Equal("OK", Shown(Sub(r) r(143) = 1, Function() Status("Battery")))
        Assert.Equal("100", Shown(Sub(r) r(147) = 100, Function() Status("Temp")))
        ' Above 100 the four bytes are read as a signed number: below zero.
        Assert.Equal("-10", Shown(Sub(r) BitConverter.GetBytes(-10).CopyTo(r, 147), Function() Status("Temp")))
        ' Each pass sets one bit of byte 151. Bit 0 is SW2_4 and bit 4 is SW2_8; a set bit shows
        ' OFF and a clear one ON, e.g. bit 2 gives "ON ON OFF ON ON".
        For bit = 0 To 4
            Dim switches = Shown(Sub(r) r(151) = 1 << bit, Function() String.Join(" ", {"4", "5", "6", "7", "8"}.Select(Function(sw) Status("SW2_" & sw))))
            Assert.Equal(String.Join(" ", Enumerable.Range(0, 5).Select(Function(i) If(i = bit, "OFF", "ON"))), switches)
        Next
    End Sub

    <Fact>
    Public Sub MediaStatusSetsItsStartButtonOnlyWithNoTestRunning()
        ' Joins the status text and the button's Enabled flag, e.g. "Insert True".
        Dim usbm = Function() T.Ctl("TextBox_USBM_Status").Text & " " & T.Ctl("Button_USBM_Start_Stop").Enabled
        Dim sdc = Function() T.Ctl("TextBox_SDC_Status").Text & " " & T.Ctl("Button_SDC_Start_Stop").Enabled
        ' With no test running, the media state alone decides: only Insert enables the button, and
        ' Nothing and Error both disable it.
        Tester.SetField("blnTestSt", False)
        Assert.Equal("Nothing False", Shown(Sub(r) r(199) = 0, usbm))
        Assert.Equal("Insert True", Shown(Sub(r) r(199) = 1, usbm))
        Assert.Equal("Error False", Shown(Sub(r) r(199) = 2, usbm))
        Assert.Equal("Nothing False", Shown(Sub(r) r(203) = 0, sdc))
        Assert.Equal("Insert True", Shown(Sub(r) r(203) = 1, sdc))
        ' The SD card is set back to Nothing, so the button starts out disabled before the next
        ' check.
        Shown(Sub(r) r(203) = 0, sdc)
        Tester.SetField("blnTestSt", True)
        Assert.Equal("Insert False", Shown(Sub(r) r(199) = 1, usbm))
        ' With a test running, Insert shows in the box but leaves both buttons disabled.
        Assert.Equal("Insert False", Shown(Sub(r) r(203) = 1, sdc))
        Tester.SetField("blnTestSt", False)
        Assert.Equal("Insert True", Shown(Sub(r) r(203) = 1, sdc))
        Assert.Equal("Insert True", Shown(Sub(r) r(199) = 1, usbm))
    End Sub

    <Fact>
    Public Sub AYearBelow2000LeavesTheCalendarBoxes()
        Dim boxes = Function() String.Join(" ", {"Year", "Month", "Day", "Hour", "Min", "Sec"}.Select(Function(b) T.Ctl("TextBox_RTC_Read_" & b).Text))
        Dim calendar = Sub(r() As Byte, year As Integer)
                           ' The year is two bytes, lowest first: 2031 gives 239 and 7, and 1999
                           ' gives 207 and 7. Month, day, hour, minute and second sit at 136, 135,
                           ' 142, 141 and 140.
                           r(137) = year Mod 256 : r(138) = year \ 256
                           r(136) = 12 : r(135) = 31 : r(142) = 23 : r(141) = 58 : r(140) = 59
                       End Sub
        Assert.Equal("31 12 31 23 58 59", Shown(Sub(r) calendar(r, 2031), boxes))
        ' For 1999 the boxes keep what the 2031 reply showed, including the two-digit year 31.
        Assert.Equal("31 12 31 23 58 59", Shown(Sub(r) calendar(r, 1999), boxes))
    End Sub

    <Fact>
    Public Sub AReplyThatFailsItsCheckOrNeverComesGivesNg()
        Using far As New FarEnd("/dev/ttyUSB8")
            ' Status replies with a wrong sum, NAK to a start, and no reply at all to a stop.
            far.Reply = Function(data)
                            Select Case FarEnd.Command(data)
                                Case &H33
                                    ' The reply is 209 bytes with ACK, STX, command and ETX in
                                    ' place. Its sum at 208 is left at 0, while the bytes from 2
                                    ' to 207 add up to &H33 + &H3 = &H36, so the check fails.
                                    Dim r(208) As Byte
                                    r(0) = &H6 : r(1) = &H2 : r(2) = &H33 : r(207) = &H3
                                    Return r
                                Case &H31
                                    Return {&H15}
                            End Select
                            Return Nothing
                        End Function
            T.PickPort("ComboBox1", "/dev/ttyUSB8")
            Assert.True(Tester.WaitFor(Function() T.Text("TextBox_MsgLine") = "Polling NG" AndAlso far.Log.Contains(&H15)))
            ' The start is answered with NAK and the stop gets no answer at all, so both give NG.
            Assert.Equal("Battery Status Read Start NG", T.Press("Button_Read_Battery"))
            Assert.Equal("Battery Status Read Stop NG", T.Press("Button_Read_Battery"))
            T.PickPort("ComboBox1", "COM1")
        End Using
        ' Back on COM1, polling must return to OK for the later tests.
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_MsgLine") = "Polling OK"))
    End Sub

    ''' <summary>
    ''' Flips the lowest bit of each byte, so the echo always differs, e.g. &amp;H30 becomes
    ''' &amp;H31. An empty block stays empty.
    ''' </summary>
    Private Shared Function Flipped(data() As Byte) As Byte()
        Return data.Select(Function(b) CByte(b Xor 1)).ToArray()
    End Function

    ' An echo that differs counts verify NG. A first block left unanswered reaches Num 1 as a
    ' non-response, where no end check runs: the run ends on the next round, which passes.
    <Theory>
    <InlineData(True, "0 1 0")>
    <InlineData(False, "1 0 1")>
    Public Sub AUsbRunOfOneCountsItsRoundsAndEnds(differs As Boolean, counts As String)
        Using far As New FarEnd("/dev/ttyUSB9")
            ' When differs is set, every block comes back flipped. Otherwise nothing is echoed
            ' until more than 256 bytes are logged, so the first block goes unanswered. Counts
            ' read OK, Verify NG, Non Rsp.
            far.Reply = Function(data) If(differs, Flipped(data), If(far.Log.Length > 256, data, Nothing))
            T.PickPort("ComboBox2", "/dev/ttyUSB9")
            T.Click("Button_USBD_Counter_Clear")
            T.SetText("TextBox_USBD_Num", "1")
            Assert.Equal("USB Device Test Start OK", T.Click("Button_USBD_Start_Stop"))
            Assert.True(Tester.WaitFor(Function() Not T.Green("Button_USBD_Start_Stop")))
            Assert.Equal(counts, T.Text("TextBox_USBD_OK") & " " & T.Text("TextBox_USBD_Verify_NG") & " " & T.Text("TextBox_USBD_Non_Rsp"))
            T.PickPort("ComboBox2", "COM2")
        End Using
    End Sub

    <Fact>
    Public Sub AnRs232cEchoThatDiffersCountsVerifyNg()
        Using far As New FarEnd("/dev/ttyUSB10")
            ' The start is ACKed and polls go unanswered; any other data is echoed back flipped.
            far.Reply = Function(data) If(FarEnd.Command(data) = &H31, {&H6}, If(FarEnd.Command(data) = &H33, Nothing, Flipped(data)))
            T.PickPort("ComboBox1", "/dev/ttyUSB10")
            T.Click("Button_RS232C_Counter_Clear")
            T.SetText("TextBox_RS232C_Num", "1")
            Assert.Equal("RS-232C Test Start OK", T.Click("Button_RS232C_Start_Stop"))
            ' The counters are read right after the click returns, without waiting: the run of one
            ' has finished within the click, and the command state is back at 0.
            Assert.Equal(0, Tester.Field("intCmdSt"))
            Assert.Equal({0, 1, 0}, {"ok", "verify", "non_rsp"}.Select(Function(c) CInt(Tester.Field("intTest13_" & c))))
            T.PickPort("ComboBox1", "COM1")
        End Using
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_MsgLine") = "Polling OK"))
    End Sub

    <Fact>
    Public Sub AnEthernetEchoThatDiffersCountsVerifyNgAfterItsResends()
        Using udp As New UdpClient()
            udp.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
            ' The echo listens on the address and port that the BoardAddress setting below points
            ' the program at.
            udp.Client.Bind(New IPEndPoint(IPAddress.Parse("127.0.0.3"), 50001))
            Dim sends = 0
            Dim echo As New Thread(Sub()
                                       ' Each datagram is counted and sent back flipped to its
                                       ' sender. Receive throws once the client is disposed at End
                                       ' Using, which ends the loop.
                                       Try
                                           Do
                                               Dim from As New IPEndPoint(IPAddress.Any, 0)
                                               Dim data = udp.Receive(from)
                                               sends += 1
                                               udp.Send(Flipped(data), data.Length, from)
                                           Loop
                                       Catch
                                       End Try
                                   End Sub) With {.IsBackground = True}
            echo.Start()
            Tester.Settings("BoardAddress") = "127.0.0.3"
            Try
                T.Click("Button_ETH_Counter_Clear")
                T.SetText("TextBox_ETH_Num", "1")
                Assert.Equal("Ethernet Test Start OK", T.Click("Button_ETH_Start_Stop"))
                Assert.True(Tester.WaitFor(Function() Not T.Green("Button_ETH_Start_Stop")))
                Assert.Equal("0 1 0", T.Text("TextBox_ETH_OK") & " " & T.Text("TextBox_ETH_Verify_NG") & " " & T.Text("TextBox_ETH_Non_Rsp"))
                ' One round sends five datagrams, the first send and its resends. All are answered
                ' with differing data, and together they count as a single verify NG.
                Assert.Equal(5, sends)
            Finally
                Tester.Settings("BoardAddress") = "127.0.0.2"
            End Try
        End Using
    End Sub

    ' As in the USB run, the first round reaches Num 1 as a non-response and the run ends later.
    <Fact>
    Public Sub AnRs232cRunGoesOnAfterItsPortIsPluggedInAgain()
        ' The far end ACKs the start, leaves polls and, until echo is set, the data unanswered.
        Dim echo = False
        ' echo is captured by the lambda, so setting it to True also changes the replies of the
        ' far end made later with the same function.
        Dim answer As Func(Of Byte(), Byte()) = Function(data) If(FarEnd.Command(data) = &H31, {&H6}, If(FarEnd.Command(data) = &H33 OrElse Not echo, Nothing, data))
        ' The far end is not held in a Using block, because it is disposed and replaced during the
        ' test; the Finally disposes whichever one is current.
        Dim far As New FarEnd("/dev/ttyUSB12") With {.Reply = answer}
        T.PickPort("ComboBox1", "/dev/ttyUSB12")
        T.Click("Button_RS232C_Counter_Clear")
        T.SetText("TextBox_RS232C_Num", "1")
        ' The click is queued with BeginInvoke, so this thread stays free to unplug and replug the
        ' far end while the run goes on. run completes when the click returns.
        Dim run = T.Form.BeginInvoke(Sub() T.Click("Button_RS232C_Start_Stop"))
        Try
            Assert.True(Tester.WaitFor(Function() Tester.Field("intTest13_non_rsp") = 1))
            ' Unplugged, a write fails and recovery waits for the port; plugged in, it echoes.
            far.Dispose()
            Assert.True(Tester.WaitFor(Function() Tester.Field("intTest13_step") = 10))
            echo = True
            far = New FarEnd("/dev/ttyUSB12") With {.Reply = answer}
            ' Up to 20 seconds are allowed for the run to finish after the port comes back.
            Assert.True(run.AsyncWaitHandle.WaitOne(20000))
            Assert.Equal({1, 0}, {"ok", "verify"}.Select(Function(c) CInt(Tester.Field("intTest13_" & c))))
        Finally
            ' The flag, the port and the far end are put back whether or not the asserts passed,
            ' so the later tests find COM1 answering.
            Tester.SetField("blnTest13", False)
            T.PickPort("ComboBox1", "COM1")
            far.Dispose()
        End Try
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_MsgLine") = "Polling OK"))
    End Sub

    <Fact>
    Public Sub AnEthernetSendThatKeepsFailingCountsANonResponse()
        ' An address of the other family makes every send throw at once, as with the network down.
        Tester.Settings("BoardAddress") = "::1"
        Try
            T.Click("Button_ETH_Counter_Clear")
            T.SetText("TextBox_ETH_Num", "1")
            Assert.Equal("Ethernet Test Start OK", T.Click("Button_ETH_Start_Stop"))
            ' Only the first round runs against the failing address. Once the address is put back,
            ' the next round reaches the board.
            Assert.True(Tester.WaitFor(Function() Tester.Field("intTest0F_non_rsp") = 1))
        Finally
            Tester.Settings("BoardAddress") = "127.0.0.2"
        End Try
        Assert.True(Tester.WaitFor(Function() Not T.Green("Button_ETH_Start_Stop")))
        ' As in the USB run of one, the non-response reaches Num without ending the run, and the
        ' round after it passes: 1 0 1.
        Assert.Equal("1 0 1", T.Text("TextBox_ETH_OK") & " " & T.Text("TextBox_ETH_Verify_NG") & " " & T.Text("TextBox_ETH_Non_Rsp"))
    End Sub

End Class
