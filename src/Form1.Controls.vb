' Handles the buttons and selectors of a test panel that works with two serial ports, comPort and
' usbPort. The SD card start and stop commands follow one pattern: wait for the command channel to
' be idle, set intCmdSt to 4, fill binPrm and strCmd, wait for the reply in strRsp, show OK or NG,
' and set intCmdSt back to 0. Counter-clear buttons zero the result boxes, and for RS232C, USB
' device and Ethernet they also zero the counter fields behind those boxes. The two combo boxes
' choose the port names, the update button refills them from the system port list, and Quit
' releases the ports, threads and timer before ending the program.
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------
    ' オブジェクト宣言
    '-----------------------------------------------------------------------------
    '--- COMコマンド送受信 ---

    Public Class UDPState
        ''' <summary>
        ''' Groups an IPEndPoint and a UdpClient in one object.
        ''' </summary>
        Public e As IPEndPoint
        Public u As UdpClient
    End Class

    ''' <summary>
    ''' Sends the SD card start command with the count from TextBox_SDC_Num and shows the result.
    ''' Wait_Com_Idle runs before any shared command state is touched. intCmdSt stays 4 for the
    ''' whole exchange and goes back to 0 on both ways out, the overflow exit included.
    ''' </summary>
    Private Sub Test_SDC_Start()
        'SD Card Test Start Send
        Call Wait_Com_Idle()
        intCmdSt = 4
        TextBox_MsgLine.Text = "SD Card Test Start..."
        Button_SDC_Start_Stop.BackColor = Color.LightGreen
        ' Start and stop both put &H12 in binPrm(0), and only strCmd ("1" or "2") tells them
        ' apart.
        binPrm(0) = &H12
        ' Val gives 0 for empty or non-numeric text, so a blank count box still sends a start
        ' command. The result is stored as Integer, and the bytes below come from it. A negative
        ' count fits no byte: such a start is NG and nothing is sent.
        Try
            Dim intNum As Integer = Val(TextBox_SDC_Num.Text)
            ' The count is split into four bytes, least significant first, in binPrm(1) to
            ' binPrm(4), with Int dropping the fraction left by the / division. For 300: 300 Mod
            ' 256 = 44, Int(300 / 256) = 1, and the two upper bytes are 0, giving 44, 1, 0, 0.
            binPrm(1) = Int(intNum Mod 16777216 Mod 65536 Mod 256)
            binPrm(2) = Int((intNum Mod 16777216 Mod 65536) / 256)
            binPrm(3) = Int((intNum Mod 16777216) / 65536)
            binPrm(4) = Int(intNum / 16777216)
        Catch ex As OverflowException
            TextBox_MsgLine.Text = "SD Card Test Start NG"
            intCmdSt = 0
            Exit Sub
        End Try
        ' The last four parameter bytes are always zero for the start command.
        binPrm(5) = 0
        binPrm(6) = 0
        binPrm(7) = 0
        binPrm(8) = 0
        ' strRsp is emptied first so that a leftover "OK" from an earlier command cannot be read
        ' as this command's success.
        strRsp = ""
        strCmd = "1"
        Call Wait_Com_Rsp()
        ' Only the exact reply "OK" counts as success; any other text, including an empty string,
        ' is shown as NG.
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "SD Card Test Start OK"
        Else
            TextBox_MsgLine.Text = "SD Card Test Start NG"
        End If
        intCmdSt = 0
    End Sub

    ''' <summary>
    ''' Sends the SD card stop command using the same idle wait, intCmdSt marking and reply check as
    ''' the start command.
    ''' </summary>
    Private Sub Test_SDC_Stop()
        'SD Card Test Stop Send
        Call Wait_Com_Idle()
        intCmdSt = 4
        TextBox_MsgLine.Text = "SD Card Test Stop..."
        ' The button colour returns to Transparent before the reply arrives, so it shows the test
        ' as stopped even when the reply is NG.
        Button_SDC_Start_Stop.BackColor = Color.Transparent
        ' Only binPrm(0) is set here, so binPrm(1) to binPrm(8) still hold whatever the last
        ' command left in them.
        binPrm(0) = &H12
        strRsp = ""
        strCmd = "2"
        Call Wait_Com_Rsp()
        If strRsp = "OK" Then
            TextBox_MsgLine.Text = "SD Card Test Stop OK"
        Else
            TextBox_MsgLine.Text = "SD Card Test Stop NG"
        End If
        intCmdSt = 0
    End Sub

    ''' <summary>
    ''' Shared, so it has no Me. It reaches the buttons through the My.Forms default instance of
    ''' Form1 and turns on the same 18 buttons that Button_Disable turns off.
    ''' </summary>
    Private Shared Sub Button_Enable()
        My.Forms.Form1.Button_RTC_Test_Data_Write.Enabled = True
        My.Forms.Form1.Button_RTC_Test_Data_Verify.Enabled = True
        My.Forms.Form1.Button_Write_Calendar.Enabled = True
        My.Forms.Form1.Button_RS232C_Start_Stop.Enabled = True
        My.Forms.Form1.Button_SDRAM_Start_Stop.Enabled = True
        My.Forms.Form1.Button_EEPROM_Start_Stop.Enabled = True
        My.Forms.Form1.Button_USBM_Start_Stop.Enabled = True
        My.Forms.Form1.Button_USBD_Start_Stop.Enabled = True
        My.Forms.Form1.Button_ETH_Start_Stop.Enabled = True
        My.Forms.Form1.Button_SDC_Start_Stop.Enabled = True
        My.Forms.Form1.Button_Read_Calendar.Enabled = True
        My.Forms.Form1.Button_Read_Battery.Enabled = True
        My.Forms.Form1.Button_Read_Temp.Enabled = True
        My.Forms.Form1.Button_Read_Dipsw.Enabled = True
        My.Forms.Form1.Button_All_Start.Enabled = True
        My.Forms.Form1.Button_All_Stop.Enabled = True
        My.Forms.Form1.Button_WDT_Reset.Enabled = True
        My.Forms.Form1.Button_Quit.Enabled = True
    End Sub

    ''' <summary>
    ''' The counter-clear buttons, Button_Set_Counter, Button_Test_GPIO and both port selectors are
    ''' in neither this list nor Button_Enable's list, so they stay usable while the test buttons
    ''' are off.
    ''' </summary>
    Private Sub Button_Disable()
        Me.Button_RTC_Test_Data_Write.Enabled = False
        Me.Button_RTC_Test_Data_Verify.Enabled = False
        Me.Button_Write_Calendar.Enabled = False
        Me.Button_RS232C_Start_Stop.Enabled = False
        Me.Button_SDRAM_Start_Stop.Enabled = False
        Me.Button_EEPROM_Start_Stop.Enabled = False
        Me.Button_USBM_Start_Stop.Enabled = False
        Me.Button_USBD_Start_Stop.Enabled = False
        Me.Button_ETH_Start_Stop.Enabled = False
        Me.Button_SDC_Start_Stop.Enabled = False
        Me.Button_Read_Calendar.Enabled = False
        Me.Button_Read_Battery.Enabled = False
        Me.Button_Read_Temp.Enabled = False
        Me.Button_Read_Dipsw.Enabled = False
        Me.Button_All_Start.Enabled = False
        Me.Button_All_Stop.Enabled = False
        Me.Button_WDT_Reset.Enabled = False
        Me.Button_Quit.Enabled = False
    End Sub

    ''' <summary>
    ''' Only the boxes are reset here. No counter field is touched, unlike the RS232C, USB device
    ''' and Ethernet clears.
    ''' </summary>
    Private Sub Button_RTC_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RTC_Counter_Clear.Click
        'Counter Clear Button Click
        Me.TextBox_RTC_OK.Text = "0"
        Me.TextBox_RTC_Verify_NG.Text = "0"
    End Sub

    Private Sub Button_RS232C_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RS232C_Counter_Clear.Click
        ' The RS232C counts are held in the intTest13 fields and then shown in the boxes. The
        ' fields are zeroed first, and each box then shows its field as "0" through implicit
        ' Integer-to-String conversion.
        intTest13_ok = 0
        intTest13_verify = 0
        intTest13_non_rsp = 0
        Me.TextBox_RS232C_OK.Text = intTest13_ok
        Me.TextBox_RS232C_Verify_NG.Text = intTest13_verify
        Me.TextBox_RS232C_Non_Rsp.Text = intTest13_non_rsp
    End Sub

    Private Sub Button_SDRAM_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SDRAM_Counter_Clear.Click
        Me.TextBox_SDRAM_OK.Text = "0"
        Me.TextBox_SDRAM_Verify_NG1.Text = "0"
        Me.TextBox_SDRAM_Verify_NG2.Text = "0"
    End Sub

    Private Sub Button_EEPROM_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_EEPROM_Counter_Clear.Click
        Me.TextBox_EEPROM_OK.Text = "0"
        Me.TextBox_EEPROM_Write_NG.Text = "0"
        Me.TextBox_EEPROM_Read_NG.Text = "0"
        Me.TextBox_EEPROM_Verify_NG.Text = "0"
    End Sub

    Private Sub Button_USBM_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_USBM_Counter_Clear.Click
        Me.TextBox_USBM_OK.Text = "0"
        Me.TextBox_USBM_Verify_NG1.Text = "0"
        Me.TextBox_USBM_Verify_NG2.Text = "0"
    End Sub

    Private Sub Button_USBD_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_USBD_Counter_Clear.Click
        ' As with RS232C, the USB device counts live in the intTest11 fields, so those fields are
        ' reset along with their boxes.
        intTest11_ok = 0
        intTest11_verify = 0
        intTest11_non_rsp = 0
        Me.TextBox_USBD_OK.Text = intTest11_ok
        Me.TextBox_USBD_Verify_NG.Text = intTest11_verify
        Me.TextBox_USBD_Non_Rsp.Text = intTest11_non_rsp
    End Sub

    Private Sub Button_ETH_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ETH_Counter_Clear.Click
        ' The Ethernet counts live in the intTest0F fields and are reset the same way.
        intTest0F_ok = 0
        intTest0F_verify = 0
        intTest0F_non_rsp = 0
        Me.TextBox_ETH_OK.Text = intTest0F_ok
        Me.TextBox_ETH_Verify_NG.Text = intTest0F_verify
        Me.TextBox_ETH_Non_Rsp.Text = intTest0F_non_rsp
    End Sub

    Private Sub Button_SDC_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SDC_Counter_Clear.Click
        Me.TextBox_SDC_OK.Text = "0"
        Me.TextBox_SDC_Verify_NG1.Text = "0"
        Me.TextBox_SDC_Verify_NG2.Text = "0"
    End Sub

    ''' <summary>
    ''' Repeats every per-device clear above in the same order. A counter added to one of those
    ''' handlers must also be added here.
    ''' </summary>
    Private Sub Button_All_Counter_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_All_Counter_Clear.Click
        Me.TextBox_RTC_OK.Text = "0"
        Me.TextBox_RTC_Verify_NG.Text = "0"

        intTest13_ok = 0
        intTest13_verify = 0
        intTest13_non_rsp = 0
        Me.TextBox_RS232C_OK.Text = intTest13_ok
        Me.TextBox_RS232C_Verify_NG.Text = intTest13_verify
        Me.TextBox_RS232C_Non_Rsp.Text = intTest13_non_rsp

        Me.TextBox_SDRAM_OK.Text = "0"
        Me.TextBox_SDRAM_Verify_NG1.Text = "0"
        Me.TextBox_SDRAM_Verify_NG2.Text = "0"

        Me.TextBox_EEPROM_OK.Text = "0"
        Me.TextBox_EEPROM_Write_NG.Text = "0"
        Me.TextBox_EEPROM_Read_NG.Text = "0"
        Me.TextBox_EEPROM_Verify_NG.Text = "0"

        Me.TextBox_USBM_OK.Text = "0"
        Me.TextBox_USBM_Verify_NG1.Text = "0"
        Me.TextBox_USBM_Verify_NG2.Text = "0"

        intTest11_ok = 0
        intTest11_verify = 0
        intTest11_non_rsp = 0
        Me.TextBox_USBD_OK.Text = intTest11_ok
        Me.TextBox_USBD_Verify_NG.Text = intTest11_verify
        Me.TextBox_USBD_Non_Rsp.Text = intTest11_non_rsp

        intTest0F_ok = 0
        intTest0F_verify = 0
        intTest0F_non_rsp = 0
        Me.TextBox_ETH_OK.Text = intTest0F_ok
        Me.TextBox_ETH_Verify_NG.Text = intTest0F_verify
        Me.TextBox_ETH_Non_Rsp.Text = intTest0F_non_rsp

        Me.TextBox_SDC_OK.Text = "0"
        Me.TextBox_SDC_Verify_NG1.Text = "0"
        Me.TextBox_SDC_Verify_NG2.Text = "0"
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        'ComboBox1セレクト時ＣＯＭポートの設定
        Try
            ' SerialPort does not allow PortName to change while the port is open, so the port is
            ' closed first. A port that fails to open is left closed, and the reason is shown.
            If comPort.IsOpen() = True Then
                comPort.Close()
            End If
            ' The name is stored before Open, so strComPort_com holds the chosen name even when
            ' opening the port fails.
            strComPort_com = ComboBox1.Text
            comPort.PortName = strComPort_com
            comPort.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same close, rename and reopen steps as ComboBox1, applied to usbPort and strComPort_usb.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        'ComboBox2セレクト時ＣＯＭポートの設定
        Try
            If usbPort.IsOpen() = True Then
                usbPort.Close()
            End If
            strComPort_usb = ComboBox2.Text
            usbPort.PortName = strComPort_usb
            usbPort.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The empty Catch swallows any error from closing a port, so the Finally block still runs.
    ''' </summary>
    Private Sub Button_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Quit.Click
        'Quit Button Click
        Try
            ' ポートがオープンされている場合クローズする
            If comPort.IsOpen() = True Then
                comPort.Close()
            End If
            If usbPort.IsOpen() = True Then
                usbPort.Close()
            End If
        Catch

        Finally
            ' The Finally block stops the three threads and disposes the timer and both ports,
            ' then End stops the program at once. Any cleanup has to come before End, because no
            ' code after it runs.
            comThread.Abort()
            usbThread.Abort()
            udpThread.Abort()
            alarmTimer.Dispose()
            comPort.Dispose()
            usbPort.Dispose()
            End
        End Try
    End Sub

    Private Sub Button_COM_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_COM_Update.Click
        ' Both lists are cleared and refilled together, so they always offer the same port names
        ' in the same order.
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        Dim ComPortIndex As Integer
        Dim LastPortIndex As Integer
        Dim strPortNames() As String = IO.Ports.SerialPort.GetPortNames()
        ' When no ports exist, the array is empty, UBound returns -1, the loop never runs, and
        ' both lists stay empty.
        LastPortIndex = UBound(strPortNames)
        For ComPortIndex = 0 To LastPortIndex
            ComboBox1.Items.Insert(ComPortIndex, strPortNames(ComPortIndex))
            ComboBox2.Items.Insert(ComPortIndex, strPortNames(ComPortIndex))
        Next
    End Sub

    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected

    End Sub

    Private Sub Form1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        ' e.X and e.Y are in form client coordinates. The form raises MouseClick only for clicks
        ' on its own surface, not on child controls.
        If 800 < e.X And e.X < 850 Then
            If 0 < e.Y And e.Y < 20 Then
                ' A hidden area 801 to 849 pixels across and 1 to 19 down. The first six clicks
                ' only raise the count, and the seventh and later clicks show the extra buttons.
                ' AlarmTimer_Event clears the count 31 ticks (about 3 s) after the first click, so
                ' the seven clicks must come within that time. Once shown, the buttons stay.
                If intCoverFuncOpCt > 5 Then
                    Button_All_Start.Visible = True
                    Button_All_Stop.Visible = True
                    Button_All_Counter_Clear.Visible = True
                    Button_Set_Counter.Visible = True
                    Button_Test_GPIO.Visible = True
                Else
                    intCoverFuncOpCt = intCoverFuncOpCt + 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts 300 in each of the seven test count boxes, converted implicitly to the text "300". For
    ''' the SD card test, that value becomes the bytes 44, 1, 0, 0 at start.
    ''' </summary>
    Private Sub Button_Set_Counter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Set_Counter.Click
        TextBox_RS232C_Num.Text = 300
        TextBox_SDRAM_Num.Text = 300
        TextBox_EEPROM_Num.Text = 300
        TextBox_USBM_Num.Text = 300
        TextBox_USBD_Num.Text = 300
        TextBox_ETH_Num.Text = 300
        TextBox_SDC_Num.Text = 300
    End Sub

End Class
