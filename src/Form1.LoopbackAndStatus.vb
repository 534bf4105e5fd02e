' Runs two loopback tests as step machines and turns each polled device status block into button
' colours and counters. Test_11 (USB) and Test_13 (RS232C) do one step per call, keeping their
' state in shared step, counter and flag fields: fill a 256-byte pattern, send it, wait for the
' same count to come back, compare, count the result, and shift the pattern by one. Any exception
' sends a test to a recovery step that waits for its port name to reappear before resending.
' AlarmTimer_Event runs the polling handshake through intCmdSt, strCmd and strRsp, and on an OK
' reply calls stsRsp_Disp, which starts Test_11 when the device reports USBD running. rcvData is
' both Test_13's receive buffer and the array stsRsp_Disp reads status from.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

#Region "SpecificFunction"


    ''' <summary>
    ''' Each call performs only the step selected by intTest11_step and returns; step 0 is idle.
    ''' Finally forces the step to 0 whenever blnTest11 is False, so clearing that flag stops the
    ''' test on the next call. Step 3 never sleeps, so its 300-count timeout is 300 calls, however
    ''' often the caller runs.
    ''' </summary>
    Private Shared Sub Test_11()

        Try
            Dim i As Integer

            Select Case intTest11_step
                Case 0
                Case 1
                    ' Seeds the pattern 0,1,...,255 once per run; later rounds shift it rather
                    ' than refilling it.
                    For i = 0 To 255
                        sndUsbData(i) = i
                    Next i
                    intTest11_step = 2

                Case 2
                    ' The port is opened lazily, so the first send and each send after recovery
                    ' (which closes the port) reopen it, with a 10 ms wait before writing.
                    If usbPort.IsOpen = False Then
                        usbPort.Open()
                        System.Threading.Thread.Sleep(10)
                    End If
                    '
                    sndUsbDataLen = 256
                    rcvUsbDataLen = 0
                    ' Both buffers are emptied before each send so stale bytes from an earlier or
                    ' failed round are not counted toward the 256 expected in step 3.
                    usbPort.DiscardInBuffer()
                    usbPort.DiscardOutBuffer()
                    usbPort.Write(sndUsbData, 0, sndUsbDataLen)
                    ' intUsbTimeCount advances once per call in step 3 until it reaches this
                    ' limit.
                    intUsbTimeOut = 300
                    intUsbTimeCount = 0
                    '
                    intTest11_retry = 0
                    intTest11_step = 3

                Case 3
                    ' Reads only when exactly 256 bytes are waiting; a count that overshoots 256
                    ' never matches, and the round ends by timeout.
                    If usbPort.BytesToRead = sndUsbDataLen Then
                        rcvUsbDataLen = usbPort.Read(rcvUsbData, 0, sndUsbDataLen)
                        '
                        intTest11_step = 4
                    Else
                        intUsbTimeCount += 1
                        ' After 300 calls without a full echo the round counts as both a
                        ' no-response and a completed round, and the unchanged pattern is resent
                        ' from step 2; step 5 and its limit check are skipped.
                        If intUsbTimeCount >= intUsbTimeOut Then
                            intTest11_non_rsp = IncrementCounter(intTest11_non_rsp)
                            intTest11_ct = IncrementCounter(intTest11_ct)
                            intTest11_step = 2
                        End If
                    End If

                Case 4
                    '
                    For i = 0 To 255
                        ' The first differing byte ends the comparison, so one verify-NG is
                        ' counted per round however many bytes differ, and the pattern is not
                        ' shifted before the resend.
                        If sndUsbData(i) <> rcvUsbData(i) Then
                            'NG
                            intTest11_verify = IncrementCounter(intTest11_verify)
                            intTest11_step = 5
                            Exit Sub
                        End If
                    Next i
                    'OK
                    intTest11_ok = IncrementCounter(intTest11_ok)
                    ' Shifts every byte up by one with 255 wrapping to 0, so each round sends a
                    ' new pattern: after one OK round byte 0 holds 1 and byte 255 holds 0.
                    For i = 0 To 255
                        If sndUsbData(i) = 255 Then
                            sndUsbData(i) = 0
                        Else
                            sndUsbData(i) += 1
                        End If
                    Next i

                    intTest11_step = 5

                Case 5
                    intTest11_ct = IncrementCounter(intTest11_ct)
                    ' The count may pass intTest11_num on a timeout or in recovery, so the run ends
                    ' at or past it. A Num of 0 runs until stopped.
                    If intTest11_num > 0 And intTest11_ct >= intTest11_num Then
                        '中断コマンド発行
                        Do While intCmdSt <> 0
                            ' Sleeps in 100 ms slices until intCmdSt is 0, which AlarmTimer_Event
                            ' sets only after a poll has been answered, so the stop command does
                            ' not overlap a poll awaiting its reply.
                            System.Threading.Thread.Sleep(100)
                        Loop
                        ' AlarmTimer_Event does nothing in state 4, so polling is held while the
                        ' stop command (strCmd "2" with parameter &H11) is out.
                        intCmdSt = 4 '中断コマンド発行
                        binPrm(0) = &H11
                        strRsp = ""
                        strCmd = "2"
                        ' Blocks in 100 ms slices, with no timeout, until strRsp holds any reply;
                        ' its content is not checked.
                        Do While strRsp = ""
                            System.Threading.Thread.Sleep(100)
                        Loop
                        ' Returning intCmdSt to 0 lets AlarmTimer_Event resume polling on its next
                        ' tick.
                        intCmdSt = 0
                        blnTest11 = False
                        intTest11_step = 0
                    Else
                        intTest11_step = 2
                        Exit Sub
                    End If

                Case 6
                    Dim LastPortIndex, ComPortIndex As Integer
                    Dim PortNames() As String

                    ' Recovery: looks for a port whose name starts with strComPort_usb (IndexOf
                    ' returns 0), and when found closes usbPort so step 2 reopens it. The loop
                    ' continues through the remaining names after a match.
                    PortNames = System.IO.Ports.SerialPort.GetPortNames
                    LastPortIndex = UBound(PortNames)
                    For ComPortIndex = 0 To LastPortIndex
                        If PortNames(ComPortIndex).IndexOf(strComPort_usb) = 0 Then
                            usbPort.Close()
                            intTest11_step = 2
                            'ポート発見
                        End If
                    Next ComPortIndex
                    'ポート未発見
                    intTest11_retry = IncrementCounter(intTest11_retry)
                    ' intTest11_retry grows on every recovery pass, found or not, and is reset
                    ' only here or in step 2; the 501st consecutive pass counts one no-response
                    ' round and starts the count again.
                    If intTest11_retry > 500 Then
                        intTest11_retry = 0
                        intTest11_non_rsp = IncrementCounter(intTest11_non_rsp)
                        intTest11_ct = IncrementCounter(intTest11_ct)
                    End If

            End Select

        Catch ex As Exception
            ' Any failure, such as the port disappearing during Open, Write or Read, moves to
            ' recovery step 6 instead of reaching the caller.
            intTest11_step = 6
        Finally
            ' Finally runs after every call, including the Exit Sub paths and the recovery path.
            If blnTest11 = False Then
                intTest11_step = 0 'OFF:Init
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Same shape as Test_11, but each round first checks that CTS follows RTS up and down, and the
    ''' waiting steps sleep 10 ms, so a 300-count timeout is about 3 s. It ends by clearing
    ''' blnTest13 and intCmdSt without sending a stop command.
    ''' </summary>
    Private Shared Sub Test_13()

        Try
            Dim i As Integer

            Select Case intTest13_step
                Case 0
                    ' The idle step sleeps 100 ms, so a caller looping on Test_13 does not spin
                    ' while the test is off.
                    System.Threading.Thread.Sleep(100)
                Case 1
                    For i = 0 To 255
                        sndData(i) = i
                    Next i
                    intTest13_step = 2

                Case 2
                    ' CTS must follow RTS high and then low, each within 300 ticks of about 10 ms
                    ' (about 3 s), before any data is sent; a timeout counts a no-response round
                    ' and restarts here. The port is opened here, as step 10 closes it.
                    If comPort.IsOpen = False Then
                        comPort.Open()
                        System.Threading.Thread.Sleep(1000)
                    End If
                    comPort.RtsEnable = True
                    intTimeOut = 300
                    intTimeCount = 0
                    intTest13_step = 3

                Case 3
                    System.Threading.Thread.Sleep(10)
                    If comPort.CtsHolding Then
                        intTest13_step = 4
                    Else
                        intTimeCount += 1
                        If intTimeCount >= intTimeOut Then
                            intTest13_non_rsp = IncrementCounter(intTest13_non_rsp)
                            intTest13_ct = IncrementCounter(intTest13_ct)
                            intTest13_step = 2
                        End If
                    End If

                Case 4
                    ' With CTS seen high, RTS is dropped and step 5 waits for CTS to follow it
                    ' low, so both line levels are checked each round.
                    comPort.RtsEnable = False
                    intTimeOut = 300
                    intTimeCount = 0
                    intTest13_step = 5

                Case 5
                    System.Threading.Thread.Sleep(10)
                    If comPort.CtsHolding = False Then
                        intTest13_step = 6
                    Else
                        intTimeCount += 1
                        If intTimeCount >= intTimeOut Then
                            intTest13_non_rsp = IncrementCounter(intTest13_non_rsp)
                            intTest13_ct = IncrementCounter(intTest13_ct)
                            intTest13_step = 2
                        End If
                    End If

                Case 6
                    sndDataLen = 256
                    rcvDataLen = 0
                    ' Buffers are emptied so only this round's echo counts toward the 256 bytes
                    ' awaited in step 7.
                    comPort.DiscardInBuffer()
                    comPort.DiscardOutBuffer()
                    comPort.Write(sndData, 0, sndDataLen)
                    intTimeOut = 300
                    intTimeCount = 0
                    intTest13_retry = 0
                    intTest13_step = 7

                Case 7
                    System.Threading.Thread.Sleep(10)
                    ' rcvData is also the array stsRsp_Disp reads status bytes from, so this read
                    ' replaces what was there.
                    If comPort.BytesToRead = sndDataLen Then
                        rcvDataLen = comPort.Read(rcvData, 0, sndDataLen)
                        intTest13_step = 8
                    Else
                        'Timeout, Non_Rsp
                        intTimeCount += 1
                        If intTimeCount >= intTimeOut Then
                            intTest13_non_rsp = IncrementCounter(intTest13_non_rsp)
                            intTest13_ct = IncrementCounter(intTest13_ct)
                            intTest13_step = 2
                        End If
                    End If

                Case 8
                    ' Same check and shift as Test_11 step 4: one verify-NG per failing round,
                    ' with the pattern kept for the resend.
                    For i = 0 To 255
                        If sndData(i) <> rcvData(i) Then
                            'NG
                            intTest13_verify = IncrementCounter(intTest13_verify)
                            intTest13_step = 9
                            Exit Sub
                        End If
                    Next i
                    'OK
                    intTest13_ok = IncrementCounter(intTest13_ok)
                    For i = 0 To 255
                        If sndData(i) = 255 Then
                            sndData(i) = 0
                        Else
                            sndData(i) += 1
                        End If
                    Next i
                    intTest13_step = 9

                Case 9
                    'Finished
                    intTest13_ct = IncrementCounter(intTest13_ct)
                    ' Ends at or past intTest13_num, as in the USB test.
                    If intTest13_num > 0 And intTest13_ct >= intTest13_num Then
                        ' Resetting intCmdSt to 0 lets AlarmTimer_Event start its polling cycle
                        ' again from the waiting state.
                        blnTest13 = False
                        intCmdSt = 0
                        intTest13_step = 0
                    Else
                        intTest13_step = 2
                    End If
                Case 10
                    ' Recovery as in Test_11 step 6, but for strComPort_com and comPort, with a 10
                    ' ms sleep per pass, so the 500-pass threshold below takes at least about 5 s.
                    System.Threading.Thread.Sleep(10)
                    Dim LastPortIndex, ComPortIndex As Integer
                    Dim PortNames() As String

                    PortNames = System.IO.Ports.SerialPort.GetPortNames
                    LastPortIndex = UBound(PortNames)
                    For ComPortIndex = 0 To LastPortIndex
                        If PortNames(ComPortIndex).IndexOf(strComPort_com) = 0 Then
                            comPort.Close()
                            intTest13_step = 2
                            'ポート発見
                        End If
                    Next ComPortIndex
                    'ポート未発見
                    intTest13_retry = IncrementCounter(intTest13_retry)
                    If intTest13_retry > 500 Then
                        intTest13_retry = 0
                        intTest13_non_rsp = IncrementCounter(intTest13_non_rsp)
                        intTest13_ct = IncrementCounter(intTest13_ct)
                    End If

            End Select

        Catch ex As System.Exception
            ' Any failure moves to recovery step 10.
            intTest13_step = 10
        Finally
            ' Unlike Test_11, this also sets intCmdSt to 0, and does so on every call made while
            ' blnTest13 is False, idle calls included.
            If blnTest13 = False Then
                intCmdSt = 0
                intTest13_step = 0 'OFF:Init
            End If
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Timer tick handler. It advances the polling handshake by at most one state per tick, then
    ''' updates two tick counters. Only replies of exactly "OK" or "NG" are matched; any other
    ''' reply, or none, keeps state 2 waiting with no timeout.
    ''' </summary>
    Private Shared Sub AlarmTimer_Event(ByVal myObject As Object, ByVal myEventArgs As System.EventArgs)

#Region "General"

        Select Case intCmdSt

            ' State 0 only moves to 1, so each poll is sent one tick after the previous one
            ' finished.
            Case 0
                'Waiting
                intCmdSt = 1

            Case 1
                'Polling Command Send
                Form1.TextBox_MsgLine.Text = "Polling..."
                ' strRsp is cleared before strCmd is set, so a reply left from an earlier command
                ' cannot be taken as this poll's answer in state 2.
                strRsp = ""
                strCmd = "3"
                intCmdSt = 2

            Case 2
                'Polling Respose Wait
                If strRsp = "OK" Then
                    ' Only an OK reply refreshes the display; NG leaves every field as it was.
                    stsRsp_Disp() 'データ表示
                    Form1.TextBox_MsgLine.Text = "Polling OK"
                    intCmdSt = 0
                ElseIf strRsp = "NG" Then
                    Form1.TextBox_MsgLine.Text = "Polling NG"
                    intCmdSt = 0
                End If

            ' This method never sets states 3 or 4. In state 3 each tick only copies the RS232C
            ' counters to the form; state 4 pauses polling entirely (Test_11 sets it while sending
            ' its stop command).
            Case 3
                Form1.TextBox_RS232C_OK.Text = intTest13_ok
                Form1.TextBox_RS232C_Verify_NG.Text = intTest13_verify
                Form1.TextBox_RS232C_Non_Rsp.Text = intTest13_non_rsp

            Case 4

        End Select

        ' While intCoverFuncOpCt is above 0, intCoverFuncCt counts ticks, and on the 31st tick
        ' (count over 30) both are cleared, so a nonzero intCoverFuncOpCt lapses by itself.
        If intCoverFuncOpCt > 0 Then
            intCoverFuncCt = intCoverFuncCt + 1
            If intCoverFuncCt > 30 Then
                intCoverFuncOpCt = 0
                intCoverFuncCt = 0
            End If
        Else
            intCoverFuncCt = 0
        End If
        ' Counts intTest_timer down once per tick, stopping at 0.
        If intTest_timer > 0 Then
            intTest_timer = intTest_timer - 1
        End If

#End Region

    End Sub 'AlarmTimer_Event()

    ''' <summary>
    ''' Maps the status bytes in rcvData onto the form. Bytes 4 to 21 are per-test flags that turn
    ''' the matching button green when nonzero, and counters are four-byte groups from index 91 up,
    ''' decoded by Byte4_to_Int. A button that was green whose flag is now 0 calls Button_Enable
    ''' before it is reset. The ETH and USBD flags also start the matching host-side tests.
    ''' </summary>
    Private Shared Sub stsRsp_Disp()

        Dim uintTemp As UInteger

        'RTC Write
        If rcvData(4) = 0 Then
            Form1.Button_RTC_Test_Data_Write.BackColor = Color.Transparent
        Else
            Form1.Button_RTC_Test_Data_Write.BackColor = Color.LightGreen
        End If

        'SDRAM
        If rcvData(7) = 0 Then
            If Form1.Button_SDRAM_Start_Stop.BackColor = Color.LightGreen Then
                Button_Enable()
            End If
            Form1.Button_SDRAM_Start_Stop.BackColor = Color.Transparent
        Else
            Form1.Button_SDRAM_Start_Stop.BackColor = Color.LightGreen
        End If
        ' Each counter passes the number currently shown (Val of the text, 0 when empty) and the
        ' decoded four-byte value to AddCounter, and writes the result back into the same box.
        Form1.TextBox_SDRAM_OK.Text = AddCounter(CInt(Val(Form1.TextBox_SDRAM_OK.Text)), CInt(Byte4_to_Int(rcvData(91), rcvData(92), rcvData(93), rcvData(94))))
        Form1.TextBox_SDRAM_Verify_NG1.Text = AddCounter(CInt(Val(Form1.TextBox_SDRAM_Verify_NG1.Text)), CInt(Byte4_to_Int(rcvData(95), rcvData(96), rcvData(97), rcvData(98))))
        Form1.TextBox_SDRAM_Verify_NG2.Text = AddCounter(CInt(Val(Form1.TextBox_SDRAM_Verify_NG2.Text)), CInt(Byte4_to_Int(rcvData(99), rcvData(100), rcvData(101), rcvData(102))))

        'EEPROM
        If rcvData(8) = 0 Then
            If Form1.Button_EEPROM_Start_Stop.BackColor = Color.LightGreen Then
                Button_Enable()
            End If
            Form1.Button_EEPROM_Start_Stop.BackColor = Color.Transparent
        Else
            Form1.Button_EEPROM_Start_Stop.BackColor = Color.LightGreen
        End If
        Form1.TextBox_EEPROM_OK.Text = AddCounter(CInt(Val(Form1.TextBox_EEPROM_OK.Text)), CInt(Byte4_to_Int(rcvData(103), rcvData(104), rcvData(105), rcvData(106))))
        Form1.TextBox_EEPROM_Write_NG.Text = AddCounter(CInt(Val(Form1.TextBox_EEPROM_Write_NG.Text)), CInt(Byte4_to_Int(rcvData(107), rcvData(108), rcvData(109), rcvData(110))))
        Form1.TextBox_EEPROM_Read_NG.Text = AddCounter(CInt(Val(Form1.TextBox_EEPROM_Read_NG.Text)), CInt(Byte4_to_Int(rcvData(111), rcvData(112), rcvData(113), rcvData(114))))
        Form1.TextBox_EEPROM_Verify_NG.Text = AddCounter(CInt(Val(Form1.TextBox_EEPROM_Verify_NG.Text)), CInt(Byte4_to_Int(rcvData(115), rcvData(116), rcvData(117), rcvData(118))))

        'RTC Verify
        If rcvData(10) = 0 Then
            Form1.Button_RTC_Test_Data_Verify.BackColor = Color.Transparent
        Else
            Form1.Button_RTC_Test_Data_Verify.BackColor = Color.LightGreen
        End If
        Form1.TextBox_RTC_OK.Text = AddCounter(CInt(Val(Form1.TextBox_RTC_OK.Text)), CInt(Byte4_to_Int(rcvData(127), rcvData(128), rcvData(129), rcvData(130))))
        Form1.TextBox_RTC_Verify_NG.Text = AddCounter(CInt(Val(Form1.TextBox_RTC_Verify_NG.Text)), CInt(Byte4_to_Int(rcvData(131), rcvData(132), rcvData(133), rcvData(134))))

        'RTC Calendar
        If rcvData(11) = 0 Then
            Form1.Button_Write_Calendar.BackColor = Color.Transparent
        Else
            Form1.Button_Write_Calendar.BackColor = Color.LightGreen
        End If
        If rcvData(12) = 0 Then
            Form1.Button_Read_Calendar.BackColor = Color.Transparent
        Else
            Form1.Button_Read_Calendar.BackColor = Color.LightGreen
        End If
        ' The year is a little-endian 16-bit value (byte 137 low, 138 high) shown as its two
        ' digits past 2000: bytes 218 and 7 give 218 + 7*256 = 2010, shown as 10. Below 2000, as
        ' when both bytes are 0, all six fields keep their text.
        If rcvData(137) + rcvData(138) * 256 >= 2000 Then
            Form1.TextBox_RTC_Read_Year.Text = Format(rcvData(137) + rcvData(138) * 256 - 2000, "00")
            ' Day and month precede the year bytes, and the time runs seconds, minutes, hours at
            ' 140 to 142.
            Form1.TextBox_RTC_Read_Month.Text = Format(rcvData(136), "00")
            Form1.TextBox_RTC_Read_Day.Text = Format(rcvData(135), "00")
            Form1.TextBox_RTC_Read_Hour.Text = Format(rcvData(142), "00")
            Form1.TextBox_RTC_Read_Min.Text = Format(rcvData(141), "00")
            Form1.TextBox_RTC_Read_Sec.Text = Format(rcvData(140), "00")
        End If

        'WDT
        If rcvData(13) = 0 Then
            Form1.Button_WDT_Reset.BackColor = Color.Transparent
        Else
            Form1.Button_WDT_Reset.BackColor = Color.LightGreen
        End If

        'Battery
        If rcvData(14) = 0 Then
            Form1.Button_Read_Battery.BackColor = Color.Transparent
        Else
            Form1.Button_Read_Battery.BackColor = Color.LightGreen
        End If
        ' Only bit 0 of byte 143 is read: set shows OK, clear shows Empty.
        If (rcvData(143) And 1) <> 0 Then
            Form1.TextBox_Status_Battery.Text = "OK"
        Else
            Form1.TextBox_Status_Battery.Text = "Empty"
        End If

        'Temp
        If rcvData(15) = 0 Then
            Form1.Button_Read_Temp.BackColor = Color.Transparent
        Else
            Form1.Button_Read_Temp.BackColor = Color.LightGreen
        End If
        uintTemp = Byte4_to_Int(rcvData(147), rcvData(148), rcvData(149), rcvData(150))
        ' The first test always holds for an unsigned value, so 0 to 100 are shown directly and
        ' anything larger goes through a Hex and Val round trip.
        If 0 <= uintTemp And uintTemp <= 100 Then
            Form1.TextBox_Status_Temp.Text = uintTemp
        Else
            Form1.TextBox_Status_Temp.Text = Val("&h" & Hex(uintTemp))
        End If

        'DIP-SW
        If rcvData(16) = 0 Then
            Form1.Button_Read_Dipsw.BackColor = Color.Transparent
        Else
            Form1.Button_Read_Dipsw.BackColor = Color.LightGreen
        End If
        ' Bits 0 to 4 of byte 151 map to SW2_4 through SW2_8, with a set bit shown as OFF: a value
        ' of 5 (bits 0 and 2) shows SW2_4 and SW2_6 OFF and the other three ON.
        If (rcvData(151) And 1) <> 0 Then
            Form1.TextBox_Status_SW2_4.Text = "OFF"
        Else
            Form1.TextBox_Status_SW2_4.Text = "ON"
        End If
        If (rcvData(151) And 2) <> 0 Then
            Form1.TextBox_Status_SW2_5.Text = "OFF"
        Else
            Form1.TextBox_Status_SW2_5.Text = "ON"
        End If
        If (rcvData(151) And 4) <> 0 Then
            Form1.TextBox_Status_SW2_6.Text = "OFF"
        Else
            Form1.TextBox_Status_SW2_6.Text = "ON"
        End If
        If (rcvData(151) And 8) <> 0 Then
            Form1.TextBox_Status_SW2_7.Text = "OFF"
        Else
            Form1.TextBox_Status_SW2_7.Text = "ON"
        End If
        If (rcvData(151) And 16) <> 0 Then
            Form1.TextBox_Status_SW2_8.Text = "OFF"
        Else
            Form1.TextBox_Status_SW2_8.Text = "ON"
        End If

        'ETH
        If rcvData(17) = 0 Then
            If Form1.Button_ETH_Start_Stop.BackColor = Color.LightGreen Then
                Button_Enable()
            End If
            Form1.Button_ETH_Start_Stop.BackColor = Color.Transparent
        Else
            Form1.Button_ETH_Start_Stop.BackColor = Color.LightGreen
            ' While the device reports ETH running, an idle ETH test (step 0) is started at step
            ' 1; a running one is left alone. Its counters come from host variables, not rcvData.
            If intTest0F_step = 0 Then
                intTest0F_step = 1
                blnTest0F = True
            End If
        End If
        Form1.TextBox_ETH_OK.Text = intTest0F_ok
        Form1.TextBox_ETH_Verify_NG.Text = intTest0F_verify
        Form1.TextBox_ETH_Non_Rsp.Text = intTest0F_non_rsp

        'USBM
        If rcvData(18) = 0 Then
            If Form1.Button_USBM_Start_Stop.BackColor = Color.LightGreen Then
                Button_Enable()
            End If
            Form1.Button_USBM_Start_Stop.BackColor = Color.Transparent
        Else
            Form1.Button_USBM_Start_Stop.BackColor = Color.LightGreen
        End If
        Form1.TextBox_USBM_OK.Text = AddCounter(CInt(Val(Form1.TextBox_USBM_OK.Text)), CInt(Byte4_to_Int(rcvData(155), rcvData(156), rcvData(157), rcvData(158))))
        Form1.TextBox_USBM_Verify_NG1.Text = AddCounter(CInt(Val(Form1.TextBox_USBM_Verify_NG1.Text)), CInt(Byte4_to_Int(rcvData(159), rcvData(160), rcvData(161), rcvData(162))))
        Form1.TextBox_USBM_Verify_NG2.Text = AddCounter(CInt(Val(Form1.TextBox_USBM_Verify_NG2.Text)), CInt(Byte4_to_Int(rcvData(163), rcvData(164), rcvData(165), rcvData(166))))
        ' Byte 199 holds media status: 0 and 2 disable the start button, 1 enables it only when
        ' blnTestSt is False, and any other value changes nothing.
        If rcvData(199) = 0 Then
            Form1.TextBox_USBM_Status.Text = "Nothing"
            Form1.Button_USBM_Start_Stop.Enabled = False
        ElseIf rcvData(199) = 1 Then
            Form1.TextBox_USBM_Status.Text = "Insert"
            If blnTestSt = False Then
                Form1.Button_USBM_Start_Stop.Enabled = True
            End If
        ElseIf rcvData(199) = 2 Then
            Form1.TextBox_USBM_Status.Text = "Error"
            Form1.Button_USBM_Start_Stop.Enabled = False
        End If

        'USBD
        If rcvData(19) = 0 Then
            If Form1.Button_USBD_Start_Stop.BackColor = Color.LightGreen Then
                Button_Enable()
            End If
            Form1.Button_USBD_Start_Stop.BackColor = Color.Transparent
        Else
            Form1.Button_USBD_Start_Stop.BackColor = Color.LightGreen
            ' Starts Test_11: a USBD flag with the test idle sets step 1 and blnTest11, and
            ' Test_11 step 5 clears them once the round limit is reached.
            If intTest11_step = 0 Then
                intTest11_step = 1
                blnTest11 = True
            End If
        End If
        Form1.TextBox_USBD_OK.Text = intTest11_ok
        Form1.TextBox_USBD_Verify_NG.Text = intTest11_verify
        Form1.TextBox_USBD_Non_Rsp.Text = intTest11_non_rsp

        'SDC
        If rcvData(20) = 0 Then
            If Form1.Button_SDC_Start_Stop.BackColor = Color.LightGreen Then
                Button_Enable()
            End If
            Form1.Button_SDC_Start_Stop.BackColor = Color.Transparent
        Else
            Form1.Button_SDC_Start_Stop.BackColor = Color.LightGreen
        End If
        Form1.TextBox_SDC_OK.Text = AddCounter(CInt(Val(Form1.TextBox_SDC_OK.Text)), CInt(Byte4_to_Int(rcvData(171), rcvData(172), rcvData(173), rcvData(174))))
        Form1.TextBox_SDC_Verify_NG1.Text = AddCounter(CInt(Val(Form1.TextBox_SDC_Verify_NG1.Text)), CInt(Byte4_to_Int(rcvData(175), rcvData(176), rcvData(177), rcvData(178))))
        Form1.TextBox_SDC_Verify_NG2.Text = AddCounter(CInt(Val(Form1.TextBox_SDC_Verify_NG2.Text)), CInt(Byte4_to_Int(rcvData(179), rcvData(180), rcvData(181), rcvData(182))))
        ' Only values 0 and 1 of byte 203 are handled; any other leaves the SDC status text and
        ' button as they were.
        If rcvData(203) = 0 Then
            Form1.TextBox_SDC_Status.Text = "Nothing"
            Form1.Button_SDC_Start_Stop.Enabled = False
        ElseIf rcvData(203) = 1 Then
            Form1.TextBox_SDC_Status.Text = "Insert"
            If blnTestSt = False Then
                Form1.Button_SDC_Start_Stop.Enabled = True
            End If
        End If

        'RS232C
        If rcvData(21) = 0 Then
            If Form1.Button_RS232C_Start_Stop.BackColor = Color.LightGreen Then
                Button_Enable()
            End If
            Form1.Button_RS232C_Start_Stop.BackColor = Color.Transparent
        Else
            Form1.Button_RS232C_Start_Stop.BackColor = Color.LightGreen
        End If
        ' The same three counters AlarmTimer_Event state 3 writes, refreshed here on each OK poll.
        Form1.TextBox_RS232C_OK.Text = intTest13_ok
        Form1.TextBox_RS232C_Verify_NG.Text = intTest13_verify
        Form1.TextBox_RS232C_Non_Rsp.Text = intTest13_non_rsp

    End Sub


End Class
