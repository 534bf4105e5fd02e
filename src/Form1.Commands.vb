' Drives a device's self-test commands from the form's buttons, using a handshake held in shared
' fields. Each test procedure waits until intCmdSt is 0 and then sets it to 4. It fills binPrm
' with a test code byte and up to eight parameter bytes, clears strRsp, and sets strCmd to "1"
' (start or one-shot) or "2" (stop). It then pumps messages until strRsp is non-empty and shows OK
' or NG before setting intCmdSt back to 0. Click handlers wrap these procedures with
' Button_Disable/Button_Enable and blnTestSt, and a button's BackColor of Transparent versus
' LightGreen records whether its repeating test is running.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Button Event, Double Click etc"

    ''' <summary>
    ''' Fills the write boxes with the PC clock so it can be sent by Test_Calendar_Write. The
    ''' "yyMMddHHmmss" format always gives twelve digits, so the 1-based Mid pairs at offsets 1, 3,
    ''' 5, 7, 9 and 11 are the two-digit year, month, day, hour, minute and second.
    ''' </summary>
    Private Sub Button_RTC_Calendar_Reference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RTC_Calendar_Reference.Click
        Dim str_today As String
        str_today = Format(Now, "yyMMddHHmmss")
        TextBox_RTC_Write_Year.Text = Mid(str_today, 1, 2)
        TextBox_RTC_Write_Month.Text = Mid(str_today, 3, 2)
        TextBox_RTC_Write_Day.Text = Mid(str_today, 5, 2)
        TextBox_RTC_Write_Hour.Text = Mid(str_today, 7, 2)
        TextBox_RTC_Write_Min.Text = Mid(str_today, 9, 2)
        TextBox_RTC_Write_Sec.Text = Mid(str_today, 11, 2)
    End Sub

    '
    ' Test 01 RTC Check
    '
    Private Sub Button_RTC_Test_Data_Write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RTC_Test_Data_Write.Click
        ' One-shot tests run start to finish inside the click. blnTestSt is True only while the
        ' procedure runs, and the buttons come back afterwards whatever the reply was.
        Button_Disable()
        blnTestSt = True
        Test_RTC_Data_Write()
        blnTestSt = False
        Button_Enable()
    End Sub
    Private Sub Button_RTC_Test_Data_Verify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RTC_Test_Data_Verify.Click
        Button_Disable()
        blnTestSt = True
        Test_RTC_Data_Verify()
        blnTestSt = False
        Button_Enable()
    End Sub

    '
    ' Test 02 RTC Test
    '
    Private Sub Button_Write_Calendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Write_Calendar.Click
        Button_Disable()
        blnTestSt = True
        Test_Calendar_Write()
        blnTestSt = False
        Button_Enable()
    End Sub

    Private Sub Button_Read_Calendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Read_Calendar.Click
        Button_Disable()
        ' BackColor is the run state. Transparent means stopped, so this click starts the test,
        ' and its Start procedure turns the button LightGreen; otherwise the Stop procedure sets
        ' it back to Transparent.
        If Button_Read_Calendar.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_Calendar_Read_Start()
            ' Only this button is enabled again after Button_Disable, so it stays clickable as the
            ' stop control while the rest of the form waits for the test to be stopped.
            Button_Read_Calendar.Enabled = True
        Else
            ' On stop, blnTestSt is cleared and the buttons are enabled again only after the stop
            ' command has had its reply.
            Test_Calendar_Read_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    '
    ' Test 03 Battery Test
    '
    Private Sub Button_Read_Battery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Read_Battery.Click
        Button_Disable()
        If Button_Read_Battery.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_Battery_Start()
            Button_Read_Battery.Enabled = True
        Else
            Test_Battery_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    '
    ' Test 04 Temperature and Voltage Test
    '
    Private Sub Button_Read_Temp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Read_Temp.Click
        Button_Disable()
        If Button_Read_Temp.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_Temp_Start()
            Button_Read_Temp.Enabled = True
        Else
            Test_Temp_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    '
    ' Test 05 Dipsw Test
    '
    Private Sub Button_Read_Dipsw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Read_Dipsw.Click
        Button_Disable()
        If Button_Read_Dipsw.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_Dipsw_Start()
            Button_Read_Dipsw.Enabled = True
        Else
            Test_Dipsw_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    '
    ' Test 06/07 SDRAM/EEPROM Test
    '
    Private Sub Button_SDRAM_Start_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SDRAM_Start_Stop.Click
        Button_Disable()
        ' Same toggle as the calendar read. The loop count sent with the start comes from
        ' TextBox_SDRAM_Num and is read inside Test_SDRAM_Start.
        If Button_SDRAM_Start_Stop.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_SDRAM_Start()
            Button_SDRAM_Start_Stop.Enabled = True
        Else
            Test_SDRAM_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    Private Sub Button_EEPROM_Start_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_EEPROM_Start_Stop.Click
        Button_Disable()
        If Button_EEPROM_Start_Stop.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_EEPROM_Start()
            Button_EEPROM_Start_Stop.Enabled = True
        Else
            Test_EEPROM_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    '
    ' Test 08 USB Memory Test
    '
    Private Sub Button_USBM_Start_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_USBM_Start_Stop.Click
        Button_Disable()
        If Button_USBM_Start_Stop.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_USBM_Start()
            Button_USBM_Start_Stop.Enabled = True
        Else
            Test_USBM_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    '
    ' Test 09 USB Device Test
    '
    Private Sub Button_USBD_Start_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_USBD_Start_Stop.Click
        Button_Disable()
        If Button_USBD_Start_Stop.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_USBD_Start()
            Button_USBD_Start_Stop.Enabled = True
        Else
            Test_USBD_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub


    '
    ' Test 0A Ether Net Test
    '
    Private Sub Button_ETH_Start_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ETH_Start_Stop.Click
        Button_Disable()
        If Button_ETH_Start_Stop.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_ETH_Start()
            Button_ETH_Start_Stop.Enabled = True
        Else
            Test_ETH_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    '
    ' Test 0B SD CARD Test
    '
    Private Sub Button_SDC_Start_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SDC_Start_Stop.Click
        Button_Disable()
        If Button_SDC_Start_Stop.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_SDC_Start()
            Button_SDC_Start_Stop.Enabled = True
        Else
            Test_SDC_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub

    '
    ' Test 0D RS-232C Test
    '
    Private Sub Button_RS232C_Start_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RS232C_Start_Stop.Click

        Button_Disable()
        If Button_RS232C_Start_Stop.BackColor = Color.Transparent Then
            blnTestSt = True
            Test_RS232C_Start()

            Button_RS232C_Start_Stop.Enabled = True
            ' Test_RS232C_Start leaves intCmdSt at 3 when the device answers OK. The handler keeps
            ' pumping messages until intCmdSt changes, then enables the buttons. On NG intCmdSt is
            ' already 0, so the loop ends at once.
            Do While intCmdSt = 3
                Application.DoEvents()
            Loop
            Button_Enable()
        Else
            ' The stop click can run while the start click is still inside its DoEvents loop,
            ' because that loop lets further clicks through.
            Test_RS232C_Stop()
            blnTestSt = False
            Button_Enable()
        End If
    End Sub


    '
    ' WDT TEST
    '
    Private Sub Button_WDT_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_WDT_Reset.Click

        Button_Disable()
        blnTestSt = True
        ' Test_WDT_Start returns only after its reply and its own timer wait, so the buttons stay
        ' disabled for that whole time.
        Test_WDT_Start()
        blnTestSt = False
        Button_Enable()
    End Sub

    '
    ' allstart
    '
    Private Sub Button_All_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_All_Start.Click

        Button_Disable()
        blnTestSt = True
        ' Ten tests start one after another. Each Start waits for the previous command to go idle
        ' and for its own reply, so a slow reply delays all the later ones. The RS-232C and WDT
        ' tests are not part of this group.
        Test_Calendar_Read_Start()
        Test_Battery_Start()
        Test_Temp_Start()
        Test_Dipsw_Start()
        Test_SDRAM_Start()
        Test_EEPROM_Start()
        Test_USBM_Start()
        Test_USBD_Start()
        Test_ETH_Start()
        Test_SDC_Start()

        ' blnTestSt stays True after the starts because the started tests keep running until All
        ' Stop.
        Button_Enable()


    End Sub
    '
    ' allstop
    '
    Private Sub Button_All_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_All_Stop.Click
        Button_Disable()
        ' The stops are sent in the same order as the starts, each after the last one's reply.
        ' Each stop also sets its button back to Transparent, so the toggle buttons show stopped
        ' afterwards.
        Test_Calendar_Read_Stop()
        Test_Battery_Stop()
        Test_Temp_Stop()
        Test_Dipsw_Stop()
        Test_SDRAM_Stop()
        Test_EEPROM_Stop()
        Test_USBM_Stop()
        Test_USBD_Stop()
        Test_ETH_Stop()
        Test_SDC_Stop()

        blnTestSt = False
        Button_Enable()

    End Sub

#End Region

#Region "Common Function"


    ''' <summary>
    ''' Blocks, while still pumping messages, until no command is in flight. Since DoEvents lets
    ''' another click's handler run nested inside a wait, this check is what keeps two commands from
    ''' sharing binPrm, strCmd and strRsp at once.
    ''' </summary>
    Private Sub Wait_Com_Idle()
        Do While intCmdSt <> 0
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' Returns only when strRsp is non-empty. There is no timeout, so if no reply is ever stored
    ''' the calling click never finishes.
    ''' </summary>
    Private Sub Wait_Com_Rsp()
        Do While strRsp = ""
            Application.DoEvents()
        Loop
    End Sub
#End Region

#Region "Test Procedure"


    '
    ' Test 01 RTC Test
    '
    Private Sub Test_RTC_Data_Write()
        ' Waiting for idle must come before intCmdSt is set to 4; otherwise this method would
        ' block on its own in-flight mark.
        Wait_Com_Idle()

        ' Value 4 marks a command from this file as in flight until the final reset to 0 below.
        intCmdSt = 4
        TextBox_MsgLine.Text = "RTC Test Data Write..."
        Button_RTC_Test_Data_Write.BackColor = Color.LightGreen
        ' Byte 0 selects the test and bytes 1 to 8 carry its parameters. Zeroing them keeps values
        ' from an earlier command out of this one.
        binPrm(0) = &H2
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        ' strRsp is cleared before strCmd is set. If the order were swapped, a reply stored in
        ' between would be wiped and Wait_Com_Rsp would never return.
        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        ' Any reply other than exactly "OK", including any other text, is shown as NG.
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "RTC Test Data Write OK"
        Else
            TextBox_MsgLine.Text = "RTC Test Data Write NG"
        End If

        ' Going back to 0 lets the next Wait_Com_Idle caller go ahead.
        intCmdSt = 0

    End Sub
    Private Sub Test_RTC_Data_Verify()
        ' Same handshake as the data write, differing only in the test code byte and the messages.
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "RTC Test Data Verify..."
        Button_RTC_Test_Data_Verify.BackColor = Color.LightGreen
        binPrm(0) = &H8
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "RTC Test Data Verify OK"
        Else
            TextBox_MsgLine.Text = "RTC Test Data Verify NG"
        End If
        intCmdSt = 0

    End Sub

    '
    ' Test 02 RTC Test
    '
    Private Sub Test_Calendar_Write()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "RTC Write Calendar..."
        Button_Write_Calendar.BackColor = Color.LightGreen
        ' Parameters 1 to 6 carry the year, month, day, hour, minute and second from the write
        ' boxes in that order, one byte each.
        binPrm(0) = &H9
        ' An empty or non-numeric box sends 0. CByte rounds fractions and throws OverflowException
        ' for values outside 0 to 255: such a write is NG and nothing is sent.
        Try
            binPrm(1) = CByte(Val(TextBox_RTC_Write_Year.Text))
            binPrm(2) = CByte(Val(TextBox_RTC_Write_Month.Text))
            binPrm(3) = CByte(Val(TextBox_RTC_Write_Day.Text))
            binPrm(4) = CByte(Val(TextBox_RTC_Write_Hour.Text))
            binPrm(5) = CByte(Val(TextBox_RTC_Write_Min.Text))
            binPrm(6) = CByte(Val(TextBox_RTC_Write_Sec.Text))
        Catch ex As OverflowException
            ' intCmdSt must be reset on this early exit too, or every later Wait_Com_Idle would
            ' spin forever.
            TextBox_MsgLine.Text = "RTC Write Calendar NG"
            intCmdSt = 0
            Exit Sub
        End Try
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "RTC Write Calendar OK"
        Else
            TextBox_MsgLine.Text = "RTC Write Calendar NG"
        End If
        intCmdSt = 0
    End Sub

    Private Sub Test_Calendar_Read_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "RTC Calendar Read Start..."
        Button_Read_Calendar.BackColor = Color.LightGreen
        ' The stop command sends this same test code with strCmd "2", which pairs the start and
        ' the stop.
        binPrm(0) = &HA
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "RTC Calendar Read Start OK"
        Else
            TextBox_MsgLine.Text = "RTC Calendar Read Start NG"
        End If
        intCmdSt = 0

    End Sub

    Private Sub Test_Calendar_Read_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "RTC Calendar Read Stop..."
        Button_Read_Calendar.BackColor = Color.Transparent
        ' Only the test code byte is set for a stop; bytes 1 to 8 keep whatever the previous
        ' command wrote.
        binPrm(0) = &HA

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "RTC Calendar Read Stop OK"
        Else
            TextBox_MsgLine.Text = "RTC Calendar Read Stop NG"
        End If

        intCmdSt = 0
    End Sub

    Private Sub Test_Battery_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "Battery Status Read Start..."
        Button_Read_Battery.BackColor = Color.LightGreen
        ' Battery, temperature and DIP switch reads follow the same start/stop pair as the
        ' calendar read, each with its own test code byte.
        binPrm(0) = &HC
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "Battery Status Read Start OK"
        Else
            TextBox_MsgLine.Text = "Battery Status Read Start NG"
        End If
        intCmdSt = 0

    End Sub

    Private Sub Test_Battery_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "Battery Status Read Stop..."
        Button_Read_Battery.BackColor = Color.Transparent
        binPrm(0) = &HC

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "Battery Status Read Stop OK"
        Else
            TextBox_MsgLine.Text = "Battery Status Read Stop NG"
        End If

        intCmdSt = 0
    End Sub

    Private Sub Test_Temp_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "Temp Status Read Start..."
        Button_Read_Temp.BackColor = Color.LightGreen
        binPrm(0) = &HD
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "Temp Status Read Start OK"
        Else
            TextBox_MsgLine.Text = "Temp Status Read Start NG"
        End If
        intCmdSt = 0

    End Sub

    Private Sub Test_Temp_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "Temp Status Read Stop..."
        Button_Read_Temp.BackColor = Color.Transparent
        binPrm(0) = &HD

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "Temp Status Read Stop OK"
        Else
            TextBox_MsgLine.Text = "Temp Status Read Stop NG"
        End If

        intCmdSt = 0
    End Sub

    Private Sub Test_Dipsw_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "Dipsw Status Read Start..."
        Button_Read_Dipsw.BackColor = Color.LightGreen
        binPrm(0) = &HE
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "Dipsw Status Read Start OK"
        Else
            TextBox_MsgLine.Text = "Dipsw Status Read Start NG"
        End If
        intCmdSt = 0

    End Sub

    Private Sub Test_Dipsw_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "Dipsw Status Read Stop..."
        Button_Read_Dipsw.BackColor = Color.Transparent
        binPrm(0) = &HE

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "Dipsw Status Read Stop OK"
        Else
            TextBox_MsgLine.Text = "Dipsw Status Read Stop NG"
        End If

        intCmdSt = 0
    End Sub

    '
    ' Test 06 SD-RAM BYTE TEST
    '
    Private Sub Test_SDRAM_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "SDRAM Test Start..."
        Button_SDRAM_Start_Stop.BackColor = Color.LightGreen
        binPrm(0) = &H5
        ' The count is split across bytes 1 to 4, least significant byte first.
        Dim intNum As Integer
        ' Val gives 0 for empty or non-numeric text and stops at the first non-numeric character,
        ' so "12abc" reads as 12. CInt throws OverflowException when the value is outside Integer
        ' range, and so does a negative count below: such a start is NG and nothing is sent.
        Try
            intNum = CInt(Val(TextBox_SDRAM_Num.Text))
            ' The chained Mod reduces to intNum Mod 256 for non-negative values. For example,
            ' 100000 gives 160 here, then 134 in byte 2 (34464 / 256 = 134.625, floored by Int), 1
            ' in byte 3 and 0 in byte 4, and 1*65536 + 134*256 + 160 = 100000.
            binPrm(1) = Int(intNum Mod &H1000000 Mod &H10000 Mod &H100)
            binPrm(2) = Int((intNum Mod &H1000000 Mod &H10000) / &H100)
            binPrm(3) = Int((intNum Mod &H1000000) / &H10000)
            ' "/" is floating-point division and Int floors it. Integer.MaxValue gives 127 here,
            ' so the top byte never goes above 127 for a count that got past CInt.
            binPrm(4) = Int(intNum / &H1000000)
        Catch ex As OverflowException
            ' The button is already LightGreen at this point, but NG is shown and no command goes
            ' out.
            TextBox_MsgLine.Text = "SDRAM Test Start NG"
            intCmdSt = 0
            Exit Sub
        End Try
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "SDRAM Test Start OK"
        Else
            TextBox_MsgLine.Text = "SDRAM Test Start NG"
        End If
        intCmdSt = 0

    End Sub

    Private Sub Test_SDRAM_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "SDRAM Test Stop..."
        Button_SDRAM_Start_Stop.BackColor = Color.Transparent
        binPrm(0) = &H5

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "SDRAM Test Stop OK"
        Else
            TextBox_MsgLine.Text = "SDRAM Test Stop NG"
        End If
        intCmdSt = 0

    End Sub

    '
    ' Test 07 EEPROM BYTE TEST
    '
    Private Sub Test_EEPROM_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "EEPROM Test Start..."
        Button_EEPROM_Start_Stop.BackColor = Color.LightGreen
        ' Same four-byte, low-byte-first count layout as the SDRAM start, read from
        ' TextBox_EEPROM_Num.
        binPrm(0) = &H6
        Dim intNum As Integer
        Try
            intNum = CInt(Val(TextBox_EEPROM_Num.Text))
            binPrm(1) = Int(intNum Mod &H1000000 Mod &H10000 Mod &H100)
            binPrm(2) = Int((intNum Mod &H1000000 Mod &H10000) / &H100)
            binPrm(3) = Int((intNum Mod &H1000000) / &H10000)
            binPrm(4) = Int(intNum / &H1000000)
        Catch ex As OverflowException
            TextBox_MsgLine.Text = "EEPROM Test Start NG"
            intCmdSt = 0
            Exit Sub
        End Try
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "EEPROM Test Start OK"
        Else
            TextBox_MsgLine.Text = "EEPROM Test Start NG"
        End If
        intCmdSt = 0
    End Sub

    Private Sub Test_EEPROM_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "EEPROM Test Stop..."
        Button_EEPROM_Start_Stop.BackColor = Color.Transparent
        binPrm(0) = &H6

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "EEPROM Test Stop OK"
        Else
            TextBox_MsgLine.Text = "EEPROM Test Stop NG"
        End If
        intCmdSt = 0

    End Sub


    '
    ' Test 08 USB Memory Test
    '
    Private Sub Test_USBM_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "USB Memory Test Start..."
        Button_USBM_Start_Stop.BackColor = Color.LightGreen
        ' Same count layout again, read from TextBox_USBM_Num.
        binPrm(0) = &H10
        Dim intNum As Integer
        Try
            intNum = CInt(Val(TextBox_USBM_Num.Text))
            binPrm(1) = Int(intNum Mod &H1000000 Mod &H10000 Mod &H100)
            binPrm(2) = Int((intNum Mod &H1000000 Mod &H10000) / &H100)
            binPrm(3) = Int((intNum Mod &H1000000) / &H10000)
            binPrm(4) = Int(intNum / &H1000000)
        Catch ex As OverflowException
            TextBox_MsgLine.Text = "USB Memory Test Start NG"
            intCmdSt = 0
            Exit Sub
        End Try
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "USB Memory Test Start OK"
        Else
            TextBox_MsgLine.Text = "USB Memory Test Start NG"
        End If
        intCmdSt = 0

    End Sub

    Private Sub Test_USBM_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "USB Memory Test Stop..."
        Button_USBM_Start_Stop.BackColor = Color.Transparent
        binPrm(0) = &H10

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "USB Memory Test Stop OK"
        Else
            TextBox_MsgLine.Text = "USB Memory Test Stop NG"
        End If
        intCmdSt = 0
    End Sub

    '
    ' Test 0D RS-232C Test
    '
    Private Sub Test_RS232C_Start()
        ' Unlike the other starts, success here leaves intCmdSt at 3 rather than 0, so every later
        ' Wait_Com_Idle blocks until intCmdSt is changed from 3.
        Wait_Com_Idle()

        intCmdSt = 4
        Button_RS232C_Start_Stop.BackColor = Color.LightGreen
        TextBox_MsgLine.Text = "RS-232C Test Start..."
        binPrm(0) = &H13
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "RS-232C Test Start OK"
            ' The run parameters are read only after the device accepts the start. The count comes
            ' from the text box, and the counter and step start at 0 and 1.
            intTest13_num = CInt(Val(TextBox_RS232C_Num.Text))
            intTest13_ct = 0
            intTest13_step = 1
            blnTest13 = True
            ' State 3 is what the RS-232C click handler waits on.
            intCmdSt = 3
        Else
            TextBox_MsgLine.Text = "RS-232C Test Start NG"
            blnTest13 = False
            intTest13_step = 0
            ' On NG the test flag, step and command state are all cleared, so the click handler's
            ' wait loop ends at once.
            intCmdSt = 0
        End If

    End Sub

    Private Sub Test_RS232C_Stop()

        ' Only the flag is cleared; no stop command is sent through strCmd here.
        blnTest13 = False

        ' Pumps messages until intTest_timer has been counted down to zero outside this method,
        ' which holds the caller for that delay.
        intTest_timer = 3 * 10
        Do While intTest_timer > 0
            Application.DoEvents()
        Loop
    End Sub

    '
    ' WDT TEST
    '

    Private Sub Test_WDT_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        Button_WDT_Reset.BackColor = Color.LightGreen
        TextBox_MsgLine.Text = "WDT Test Start..."
        ' Same one-shot handshake, but intCmdSt stays at 4 through the timer wait below, so no
        ' other command can start in the meantime.
        binPrm(0) = &HB
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "WDT Test Start OK"
        Else
            TextBox_MsgLine.Text = "WDT Test Start NG"
        End If

        ' The delay runs whether the reply was OK or NG.
        intTest_timer = 3 * 10
        Do While intTest_timer > 0
            Application.DoEvents()
        Loop

        ' Other commands are released only after the delay ends.
        intCmdSt = 0

    End Sub

    Private Sub Test_USBD_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "USB Device Test Start..."
        Button_USBD_Start_Stop.BackColor = Color.LightGreen
        ' USB device and Ethernet starts send no parameters. Their counts are read from the form
        ' only after an OK reply.
        binPrm(0) = &H11
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "USB Device Test Start OK"
            ' The count, counter, step and flag prepare the run that goes on after this start. The
            ' flag is set last, once the other values are in place.
            intTest11_num = CInt(Val(TextBox_USBD_Num.Text))
            intTest11_ct = 0
            intTest11_step = 1
            blnTest11 = True
        Else
            TextBox_MsgLine.Text = "USB Device Test Start NG"
            intTest11_step = 0
            ' On NG the step and flag are cleared, so nothing carries over from an earlier run.
            blnTest11 = False

        End If
        intCmdSt = 0

    End Sub
    Private Sub Test_USBD_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "USB Device Test Stop..."
        Button_USBD_Start_Stop.BackColor = Color.Transparent
        binPrm(0) = &H11

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "USB Device Test Stop OK"
            ' The flag is cleared whether or not the device confirms the stop, so the test state
            ' here ends either way.
            blnTest11 = False
        Else
            TextBox_MsgLine.Text = "USB Device Test Stop NG"
            blnTest11 = False
        End If

        intCmdSt = 0

    End Sub

    '
    ' Test 0A Ether Net Test
    '
    Private Sub Test_ETH_Start()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "Ethernet Test Start..."
        Button_ETH_Start_Stop.BackColor = Color.LightGreen
        binPrm(0) = &HF
        binPrm(1) = 0
        binPrm(2) = 0
        binPrm(3) = 0
        binPrm(4) = 0
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0

        strRsp = ""
        strCmd = "1"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "Ethernet Test Start OK"
            ' Same set-up as the USB device start: count from TextBox_ETH_Num, counter 0, step 1,
            ' then the flag.
            intTest0F_num = CInt(Val(TextBox_ETH_Num.Text))
            intTest0F_ct = 0
            intTest0F_step = 1
            blnTest0F = True
        Else
            TextBox_MsgLine.Text = "Ethernet Test Start NG"
            intTest0F_step = 0
            blnTest0F = False

        End If
        intCmdSt = 0

    End Sub
    Private Sub Test_ETH_Stop()
        Wait_Com_Idle()

        intCmdSt = 4
        TextBox_MsgLine.Text = "Ethernet Test Stop..."
        Button_ETH_Start_Stop.BackColor = Color.Transparent
        binPrm(0) = &HF

        strRsp = ""
        strCmd = "2"
        Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "Ethernet Test Stop OK"
            ' As with the USB device stop, the flag is cleared on both OK and NG replies.
            blnTest0F = False
        Else
            TextBox_MsgLine.Text = "Ethernet Test Stop NG"
            blnTest0F = False
        End If
        intCmdSt = 0
    End Sub

#End Region

End Class
