Imports System.IO
Imports System.Threading

' One test a job of the tester, through the form that the program made, against the board's
' stand-in (its defaults: battery charged, 25 degrees, switches ON, both media inserted).
<Collection("Tester")>
Public Class JobTests

    ''' <summary>
    ''' Holds the tester passed in through the constructor; each job below reaches the form through
    ''' it.
    ''' </summary>
    Private ReadOnly T As Tester

    Public Sub New(tester As Tester)
        T = tester
    End Sub

    <Fact>
    Public Sub StartShowsTheWindowOpensBothPortsAndPolls()
        ' The second tab page is the one that holds the port boxes, which the port test selects
        ' before using them.
        Assert.True(T.OnUi(Function() T.Form.Visible AndAlso CType(T.Ctl("TabControl1"), TabControl).TabPages.Count = 2))
        Assert.True(Tester.Field("comPort").IsOpen)
        Assert.True(Tester.Field("usbPort").IsOpen)
        ' WaitFor's result is asserted, so a message that never appears fails the test instead of
        ' passing unnoticed.
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_MsgLine") = "Polling OK"))
    End Sub

    <Fact>
    Public Sub PollingShowsTheBoardsStatus()
        ' Only the first box is waited on. The other boxes read below are filled from the same
        ' status reply, so they hold their values once this one does.
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_Status_Battery") = "OK"))
        Assert.Equal("25", T.Text("TextBox_Status_Temp"))
        For Each sw In {"4", "5", "6", "7", "8"}
            Assert.Equal("ON", T.Text("TextBox_Status_SW2_" & sw))
        Next
        Assert.Equal("Insert", T.Text("TextBox_USBM_Status"))
        Assert.Equal("Insert", T.Text("TextBox_SDC_Status"))
        ' The board's calendar must match the machine's date. The calendar test sets it back to
        ' the machine time at its end, so this holds whatever order the tests run in.
        Assert.Equal(Format(Now, "yy/MM/dd"), T.Text("TextBox_RTC_Read_Year") & "/" & T.Text("TextBox_RTC_Read_Month") & "/" & T.Text("TextBox_RTC_Read_Day"))
    End Sub

    <Fact>
    Public Sub CalendarReferenceFillsTheWriteBoxesFromTheClock()
        T.Click("Button_RTC_Calendar_Reference")
        ' Only the date is compared exactly; the seconds box is just checked for two digits, since
        ' the clock moves on between the click and the read.
        Assert.Equal(Format(Now, "yyMMdd"), T.Text("TextBox_RTC_Write_Year") & T.Text("TextBox_RTC_Write_Month") & T.Text("TextBox_RTC_Write_Day"))
        Assert.Matches("^\d\d$", T.Text("TextBox_RTC_Write_Sec"))
    End Sub

    <Fact>
    Public Sub TestDataVerifyCountsNgBeforeAWriteAndOkAfterIt()
        ' The counters are read first because earlier tests may already have moved them; the
        ' asserts below compare against these starting values.
        Dim ok = Val(T.Text("TextBox_RTC_OK")), ng = Val(T.Text("TextBox_RTC_Verify_NG"))
        ' The message only reports that the command went through. The verify result shows in the
        ' counters: before any write, the data differs and NG rises by one.
        Assert.Equal("RTC Test Data Verify OK", T.Click("Button_RTC_Test_Data_Verify"))
        Assert.True(Tester.WaitFor(Function() Val(T.Text("TextBox_RTC_Verify_NG")) = ng + 1))
        Assert.Equal("RTC Test Data Write OK", T.Click("Button_RTC_Test_Data_Write"))
        Assert.Equal("RTC Test Data Verify OK", T.Click("Button_RTC_Test_Data_Verify"))
        ' After the write the same verify counts OK, and NG stays at the one it gained before.
        Assert.True(Tester.WaitFor(Function() Val(T.Text("TextBox_RTC_OK")) = ok + 1))
        Assert.Equal(ng + 1, Val(T.Text("TextBox_RTC_Verify_NG")))
    End Sub

    <Fact>
    Public Sub WrittenCalendarComesBackInTheReadBoxes()
        ' Year 30 is valid, the month is empty and day -1 fits no byte, so each later click fails
        ' for a different reason.
        T.OnUi(Sub()
                   T.Ctl("TextBox_RTC_Write_Year").Text = "30"
                   T.Ctl("TextBox_RTC_Write_Month").Text = ""
                   T.Ctl("TextBox_RTC_Write_Day").Text = "-1"
                   T.Ctl("TextBox_RTC_Write_Hour").Text = "03"
                   T.Ctl("TextBox_RTC_Write_Min").Text = "04"
                   T.Ctl("TextBox_RTC_Write_Sec").Text = "05"
               End Sub)
        ' A value that fits no byte is NG with nothing sent, and the command slot is free again.
        Assert.Equal("RTC Write Calendar NG", T.Click("Button_Write_Calendar"))
        ' Polling must resume after the refused write; otherwise every later test that waits for
        ' Polling OK would hang.
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_MsgLine") = "Polling OK"))
        T.SetText("TextBox_RTC_Write_Day", "02")
        ' An empty box sends 0, and month 0 makes no date: the board refuses it and goes on answering.
        Assert.Equal("RTC Write Calendar NG", T.Click("Button_Write_Calendar"))
        ' The button must also turn back once the board has refused the date.
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_MsgLine") = "Polling OK" AndAlso Not T.Green("Button_Write_Calendar")))
        T.SetText("TextBox_RTC_Write_Month", "01")
        Assert.Equal("RTC Write Calendar OK", T.Click("Button_Write_Calendar"))
        ' Read boxes 30, 01, 02, 03, 04 join to "3001020304". Seconds are left out because the
        ' board's clock keeps running.
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_RTC_Read_Year") & T.Text("TextBox_RTC_Read_Month") & T.Text("TextBox_RTC_Read_Day") & T.Text("TextBox_RTC_Read_Hour") & T.Text("TextBox_RTC_Read_Min") = "3001020304"))
        ' Back to the machine's time for the other tests.
        T.Click("Button_RTC_Calendar_Reference")
        Assert.Equal("RTC Write Calendar OK", T.Click("Button_Write_Calendar"))
    End Sub

    <Theory>
    <InlineData("Button_Read_Calendar", "RTC Calendar Read")>
    <InlineData("Button_Read_Battery", "Battery Status Read")>
    <InlineData("Button_Read_Temp", "Temp Status Read")>
    <InlineData("Button_Read_Dipsw", "Dipsw Status Read")>
    Public Sub StatusReadStartsAndStops(button As String, message As String)
        ' The same button starts and stops a read. A green button marks a running read, and it
        ' must still be green a second later, so the read keeps going.
        Assert.Equal(message & " Start OK", T.Press(button))
        Thread.Sleep(1000)
        Assert.True(T.Green(button))
        Assert.Equal(message & " Stop OK", T.Press(button))
        Assert.False(T.Green(button))
    End Sub

    <Theory>
    <InlineData("SDRAM", "SDRAM Test")>
    <InlineData("EEPROM", "EEPROM Test")>
    <InlineData("USBM", "USB Memory Test")>
    <InlineData("SDC", "SD Card Test")>
    Public Sub CountTestReachesItsNumAndRunsUntilStoppedWithoutOne(group As String, message As String)
        Dim button = "Button_" & group & "_Start_Stop", ok = "TextBox_" & group & "_OK"
        ' The counters are cleared so that OK counts up from zero to exactly the Num given.
        T.Click("Button_" & group & "_Counter_Clear")
        ' A negative count fits no byte: NG with nothing sent, and the next poll turns the button back.
        T.SetText("TextBox_" & group & "_Num", "-1")
        Assert.Equal(message & " Start NG", T.Click(button))
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_MsgLine") = "Polling OK" AndAlso Not T.Green(button)))
        T.SetText("TextBox_" & group & "_Num", "3")
        Assert.Equal(message & " Start OK", T.Click(button))
        Assert.True(Tester.WaitFor(Function() T.Text(ok) = "3" AndAlso Not T.Green(button)))
        Thread.Sleep(1000)
        ' A second after the run ended, OK is still 3: a run with a count stops there instead of
        ' going on.
        Assert.Equal("3", T.Text(ok))
        ' An empty Num box sends a count of 0: the board runs the test until it is stopped.
        T.SetText("TextBox_" & group & "_Num", "")
        Assert.Equal(message & " Start OK", T.Click(button))
        ' OK starts this run at 3, so reaching 6 takes at least three more rounds, more than the
        ' earlier count of 3 would allow.
        Assert.True(Tester.WaitFor(Function() Val(T.Text(ok)) >= 6))
        Assert.True(T.Green(button))
        Assert.Equal(message & " Stop OK", T.Click(button))
        Assert.False(T.Green(button))
    End Sub

    <Fact>
    Public Sub SdCardStartSendsItsCountLowestByteFirst()
        T.SetText("TextBox_SDC_Num", "300")
        Assert.Equal("SD Card Test Start OK", T.Click("Button_SDC_Start_Stop"))
        Dim prm As Byte() = Tester.Field("binPrm")
        ' 300 is &H012C, so after its first byte the count follows as &H2C, &H01, 0, 0: four
        ' bytes, lowest first.
        Assert.Equal(New Byte() {&H12, &H2C, &H1, 0, 0}, prm.Take(5).ToArray())
        ' A count of 300 would run for a long time, so the test is stopped here.
        Assert.Equal("SD Card Test Stop OK", T.Click("Button_SDC_Start_Stop"))
    End Sub

    <Theory>
    <InlineData("USBD", "USB Device Test Start OK")>
    <InlineData("ETH", "Ethernet Test Start OK")>
    <InlineData("RS232C", "RS-232C Test Start OK")>
    Public Sub LoopbackRunEndsWithNumOk(group As String, message As String)
        Dim button = "Button_" & group & "_Start_Stop"
        T.Click("Button_" & group & "_Counter_Clear")
        T.SetText("TextBox_" & group & "_Num", "3")
        Assert.Equal(message, T.Click(button))
        ' The run ends by itself at Num, with the button turned back.
        Assert.True(Tester.WaitFor(Function() T.Text("TextBox_" & group & "_OK") = "3" AndAlso Not T.Green(button)))
        ' With the default far end answering every round, no round may count as verify NG or as a
        ' non-response.
        Assert.Equal("0", T.Text("TextBox_" & group & "_Verify_NG"))
        Assert.Equal("0", T.Text("TextBox_" & group & "_Non_Rsp"))
    End Sub

    <Fact>
    Public Sub WdtResetIsAcceptedAndItsButtonTurnsBack()
        Assert.Equal("WDT Test Start OK", T.Click("Button_WDT_Reset"))
        Assert.True(Tester.WaitFor(Function() Not T.Green("Button_WDT_Reset")))
    End Sub

    <Fact>
    Public Sub CounterClearButtonsZeroTheirCounters()
        Dim counters = {"intTest13_ok", "intTest13_verify", "intTest13_non_rsp", "intTest11_ok", "intTest11_verify", "intTest11_non_rsp", "intTest0F_ok", "intTest0F_verify", "intTest0F_non_rsp"}
        Dim groups = {"RTC", "RS232C", "SDRAM", "EEPROM", "USBM", "USBD", "ETH", "SDC"}
        For Each clear In groups.Select(Function(g) "Button_" & g & "_Counter_Clear").Concat({"Button_All_Counter_Clear"})
            Dim shown = T.OnUi(Function()
                                   ' Picks every read-only box named TextBox_X_Y in TabPage1's
                                   ' group boxes, leaving out the status and calendar read boxes:
                                   ' these are the counter boxes. Setting them all to 7 means any
                                   ' box showing 0 was cleared by this click.
                                   Dim all = T.Ctl("TabPage1").Controls.OfType(Of GroupBox)().SelectMany(Function(b) b.Controls.OfType(Of TextBox)()).Where(Function(b) b.ReadOnly AndAlso b.Name Like "TextBox_*_*" AndAlso Not b.Name Like "*Status*" AndAlso Not b.Name Like "TextBox_RTC_Read_*").ToList()
                                   all.ForEach(Sub(b) b.Text = "7")
                                   For Each c In counters
                                       ' The backing counters are set to 7 as well, so the All
                                       ' button is shown to zero the fields and not just the
                                       ' boxes.
                                       Tester.SetField(c, 7)
                                   Next
                                   T.Press(clear)
                                   Return all.Where(Function(b) b.Text = "0").Select(Function(b) b.Name).ToList()
                               End Function)
            ' The second part of the button name picks the group, e.g. "Button_RTC_Counter_Clear"
            ' gives "RTC" and "Button_All_Counter_Clear" gives "All".
            Dim group = clear.Split("_"c)(1)
            If group = "All" Then
                ' All clears exactly 24 boxes and every counter field listed above.
                Assert.Equal(24, shown.Count)
                Assert.All(counters, Sub(c) Assert.Equal(0, Tester.Field(c)))
            Else
                Assert.NotEmpty(shown)
                ' A group's button zeroes only boxes of its own group; a box of any other group
                ' showing 0 fails here.
                Assert.All(shown, Sub(name) Assert.StartsWith("TextBox_" & group & "_", name))
            End If
        Next
    End Sub

    <Fact>
    Public Sub SeventhClickInTheHiddenAreaShowsTheExtraButtons()
        Dim extra = {"Button_All_Start", "Button_All_Stop", "Button_All_Counter_Clear", "Button_Set_Counter", "Button_Test_GPIO"}
        Dim visible = T.OnUi(Function()
                                 ' The click count is reset and the extra buttons are hidden, so
                                 ' the seven clicks start from a known state.
                                 Tester.SetField("intCoverFuncOpCt", 0)
                                 For Each b In extra
                                     T.Ctl(b).Visible = False
                                 Next
                                 Dim seen As New List(Of Boolean)
                                 For i = 1 To 7
                                     T.ClickForm(820, 1)
                                     ' Visibility is recorded after each click, so the assert also
                                     ' proves that none of the first six clicks shows the buttons.
                                     seen.Add(extra.All(Function(b) T.Ctl(b).Visible))
                                 Next
                                 Return seen
                             End Function)
        Assert.Equal({False, False, False, False, False, False, True}, visible)
    End Sub

    <Fact>
    Public Sub AllStartRunsTenTestsAndAllStopEndsThem()
        Dim buttons = {"Button_Read_Calendar", "Button_Read_Battery", "Button_Read_Temp", "Button_Read_Dipsw", "Button_SDRAM_Start_Stop", "Button_EEPROM_Start_Stop", "Button_USBM_Start_Stop", "Button_USBD_Start_Stop", "Button_ETH_Start_Stop", "Button_SDC_Start_Stop"}
        For Each group In {"SDRAM", "EEPROM", "USBM", "USBD", "ETH", "SDC"}
            ' A Num of 0 makes every test run until it is stopped, so all ten buttons are still
            ' green a second after the start.
            T.SetText("TextBox_" & group & "_Num", "0")
        Next
        ' The message left after All Start is the SD card start's.
        Assert.Equal("SD Card Test Start OK", T.Press("Button_All_Start"))
        Thread.Sleep(1000)
        Assert.All(buttons, Sub(b) Assert.True(T.Green(b), b))
        ' Besides the buttons, the two run flags must be set while the tests run and cleared by
        ' All Stop.
        Assert.True(Tester.Field("blnTest11") AndAlso Tester.Field("blnTest0F"))
        Assert.Equal("SD Card Test Stop OK", T.Press("Button_All_Stop"))
        Thread.Sleep(1000)
        Assert.All(buttons, Sub(b) Assert.False(T.Green(b), b))
        Assert.False(Tester.Field("blnTest11") OrElse Tester.Field("blnTest0F"))
    End Sub

    <Fact>
    Public Sub SetCounterPutsThreeHundredInEveryNum()
        T.Press("Button_Set_Counter")
        For Each group In {"RS232C", "SDRAM", "EEPROM", "USBM", "USBD", "ETH", "SDC"}
            ' The RTC group has no Num box, so seven groups are checked.
            Assert.Equal("300", T.Text("TextBox_" & group & "_Num"))
        Next
    End Sub

    <Fact>
    Public Sub UpdateListsThePortsAndPickingOneReopensIt()
        ' While this far end exists, Update must list its path in both port boxes.
        Using far As New FarEnd("/dev/ttyUSB7")
            ' The port boxes are on the second tab page; the first page is selected again at the
            ' end.
            T.OnUi(Sub() CType(T.Ctl("TabControl1"), TabControl).SelectedIndex = 1)
            T.Click("Button_COM_Update")
            For Each pick In {("ComboBox1", "comPort", "COM1"), ("ComboBox2", "usbPort", "COM2")}
                Assert.Contains("/dev/ttyUSB7", T.OnUi(Function() CType(T.Ctl(pick.Item1), ComboBox).Items.Cast(Of String)().ToList()))
                T.PickPort(pick.Item1, "/dev/ttyUSB7")
                ' Picking a name reopens that field's port under the new name.
                Assert.Equal("/dev/ttyUSB7", Tester.Field(pick.Item2).PortName)
                Assert.True(Tester.Field(pick.Item2).IsOpen)
                ' Picking COM1 and COM2 again puts back the ports that the other tests expect.
                T.PickPort(pick.Item1, pick.Item3)
                Assert.Equal(pick.Item3, Tester.Field(pick.Item2).PortName)
                Assert.True(Tester.Field(pick.Item2).IsOpen)
            Next
            T.OnUi(Sub() CType(T.Ctl("TabControl1"), TabControl).SelectedIndex = 0)
        End Using
    End Sub

    <Fact>
    Public Sub QuitClosesThePortsAndEndsTheProgram()
        ' In a process of its own, since Quit ends the process; its serial lines are played here,
        ' and its Quit button is clicked on the screen.
        Directory.CreateDirectory("quit")
        Using com1 As New FarEnd("quit/COM1"), com2 As New FarEnd("quit/COM2")
            ' The windows named Board Tester that exist before the start are noted, so the new
            ' program's window is found by difference.
            Dim before = Windows()
            Dim app = Process.Start(New ProcessStartInfo("mono", Path.GetFullPath("WindowsApplication1.exe")) With {.WorkingDirectory = "quit", .UseShellExecute = False})
            ' Waits until the new program has sent at least four bytes on its COM1 and its window
            ' has appeared.
            Assert.True(Tester.WaitFor(Function() com1.Log.Length >= 4 AndAlso Windows().Except(before).Any()))
            Dim button = T.OnUi(Function() T.Ctl("Button_Quit"))
            ' The click point is worked out from this process's own form, in form coordinates, and
            ' is sent to the new window at the same place, since both windows have the same
            ' layout.
            Dim quit = T.OnUi(Function() T.Form.PointToClient(button.PointToScreen(New Point(button.Width \ 2, button.Height \ 2))))
            Process.Start("xdotool", $"mousemove --window {Windows().Except(before).First()} {quit.X} {quit.Y} click 1").WaitForExit()
            Assert.True(app.WaitForExit(15000))
            ' The program must end within 15 seconds with exit code 0.
            Assert.Equal(0, app.ExitCode)
        End Using
    End Sub

    ''' <summary>
    ''' Runs xdotool to find the visible windows named Board Tester and returns their ids, one per
    ''' output line; with empty lines removed, no match gives an empty array.
    ''' </summary>
    Private Shared Function Windows() As String()
        Dim search = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name ""Board Tester""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return search.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

End Class
