Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox_MsgLine = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox_RTC_Read_Sec = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_Read_Min = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_Read_Hour = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox_RTC_Read_Day = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_Read_Month = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_Read_Year = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox_RTC_Write_Sec = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_Write_Min = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_Write_Hour = New System.Windows.Forms.TextBox()
        Me.Button_RTC_Calendar_Reference = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox_RTC_Write_Day = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_Write_Month = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_Write_Year = New System.Windows.Forms.TextBox()
        Me.Button_Write_Calendar = New System.Windows.Forms.Button()
        Me.Button_RTC_Counter_Clear = New System.Windows.Forms.Button()
        Me.TextBox_RTC_Verify_NG = New System.Windows.Forms.TextBox()
        Me.TextBox_RTC_OK = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Button_RTC_Test_Data_Verify = New System.Windows.Forms.Button()
        Me.Button_RTC_Test_Data_Write = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Button_Quit = New System.Windows.Forms.Button()
        Me.Button_WDT_Reset = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Button_Test_GPIO = New System.Windows.Forms.Button()
        Me.Button_Set_Counter = New System.Windows.Forms.Button()
        Me.Button_All_Counter_Clear = New System.Windows.Forms.Button()
        Me.Button_All_Start = New System.Windows.Forms.Button()
        Me.TextBox_Status_SW2_8 = New System.Windows.Forms.TextBox()
        Me.Button_All_Stop = New System.Windows.Forms.Button()
        Me.TextBox_Status_SW2_7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Status_SW2_6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Status_SW2_5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Status_SW2_4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Status_Temp = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox_Status_Battery = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox_RS232C_Non_Rsp = New System.Windows.Forms.TextBox()
        Me.TextBox_RS232C_Verify_NG = New System.Windows.Forms.TextBox()
        Me.TextBox_RS232C_OK = New System.Windows.Forms.TextBox()
        Me.TextBox_RS232C_Num = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button_RS232C_Counter_Clear = New System.Windows.Forms.Button()
        Me.Button_RS232C_Start_Stop = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox_SDC_Status = New System.Windows.Forms.TextBox()
        Me.TextBox_SDC_Verify_NG2 = New System.Windows.Forms.TextBox()
        Me.TextBox_SDC_Verify_NG1 = New System.Windows.Forms.TextBox()
        Me.TextBox_SDC_OK = New System.Windows.Forms.TextBox()
        Me.TextBox_SDC_Num = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button_SDC_Counter_Clear = New System.Windows.Forms.Button()
        Me.Button_SDC_Start_Stop = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox_USBD_Non_Rsp = New System.Windows.Forms.TextBox()
        Me.Button_Read_Dipsw = New System.Windows.Forms.Button()
        Me.TextBox_USBD_Verify_NG = New System.Windows.Forms.TextBox()
        Me.TextBox_USBD_OK = New System.Windows.Forms.TextBox()
        Me.Button_Read_Temp = New System.Windows.Forms.Button()
        Me.TextBox_USBD_Num = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button_Read_Battery = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button_Read_Calendar = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button_USBD_Counter_Clear = New System.Windows.Forms.Button()
        Me.Button_USBD_Start_Stop = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox_USBM_Status = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox_USBM_Verify_NG2 = New System.Windows.Forms.TextBox()
        Me.TextBox_USBM_Verify_NG1 = New System.Windows.Forms.TextBox()
        Me.TextBox_USBM_OK = New System.Windows.Forms.TextBox()
        Me.TextBox_USBM_Num = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button_USBM_Counter_Clear = New System.Windows.Forms.Button()
        Me.Button_USBM_Start_Stop = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox_ETH_Non_Rsp = New System.Windows.Forms.TextBox()
        Me.TextBox_ETH_Verify_NG = New System.Windows.Forms.TextBox()
        Me.TextBox_ETH_OK = New System.Windows.Forms.TextBox()
        Me.TextBox_ETH_Num = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button_ETH_Counter_Clear = New System.Windows.Forms.Button()
        Me.Button_ETH_Start_Stop = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_SDRAM_Verify_NG2 = New System.Windows.Forms.TextBox()
        Me.TextBox_SDRAM_Verify_NG1 = New System.Windows.Forms.TextBox()
        Me.TextBox_SDRAM_OK = New System.Windows.Forms.TextBox()
        Me.TextBox_SDRAM_Num = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button_SDRAM_Counter_Clear = New System.Windows.Forms.Button()
        Me.Button_SDRAM_Start_Stop = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_EEPROM_Verify_NG = New System.Windows.Forms.TextBox()
        Me.TextBox_EEPROM_Read_NG = New System.Windows.Forms.TextBox()
        Me.TextBox_EEPROM_Write_NG = New System.Windows.Forms.TextBox()
        Me.TextBox_EEPROM_OK = New System.Windows.Forms.TextBox()
        Me.TextBox_EEPROM_Num = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button_EEPROM_Counter_Clear = New System.Windows.Forms.Button()
        Me.Button_EEPROM_Start_Stop = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_COM_Update = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(849, 498)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBox_MsgLine)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(841, 473)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "RALSABEX-LPC2478 Test"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TextBox_MsgLine
        '
        Me.TextBox_MsgLine.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_MsgLine.Location = New System.Drawing.Point(8, 444)
        Me.TextBox_MsgLine.MaxLength = 9
        Me.TextBox_MsgLine.Name = "TextBox_MsgLine"
        Me.TextBox_MsgLine.ReadOnly = True
        Me.TextBox_MsgLine.Size = New System.Drawing.Size(821, 19)
        Me.TextBox_MsgLine.TabIndex = 22
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.Label47)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Read_Sec)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Read_Min)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Read_Hour)
        Me.GroupBox11.Controls.Add(Me.Label48)
        Me.GroupBox11.Controls.Add(Me.Label49)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Read_Day)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Read_Month)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Read_Year)
        Me.GroupBox11.Controls.Add(Me.Label45)
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Write_Sec)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Write_Min)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Write_Hour)
        Me.GroupBox11.Controls.Add(Me.Button_RTC_Calendar_Reference)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Write_Day)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Write_Month)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Write_Year)
        Me.GroupBox11.Controls.Add(Me.Button_Write_Calendar)
        Me.GroupBox11.Controls.Add(Me.Button_RTC_Counter_Clear)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_Verify_NG)
        Me.GroupBox11.Controls.Add(Me.TextBox_RTC_OK)
        Me.GroupBox11.Controls.Add(Me.Label39)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.GroupBox11.Controls.Add(Me.Button_RTC_Test_Data_Verify)
        Me.GroupBox11.Controls.Add(Me.Button_RTC_Test_Data_Write)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 14)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(153, 259)
        Me.GroupBox11.TabIndex = 21
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "RTC"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(110, 231)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(7, 12)
        Me.Label46.TabIndex = 47
        Me.Label46.Text = ":"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(66, 231)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(7, 12)
        Me.Label47.TabIndex = 46
        Me.Label47.Text = ":"
        '
        'TextBox_RTC_Read_Sec
        '
        Me.TextBox_RTC_Read_Sec.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Read_Sec.Location = New System.Drawing.Point(119, 228)
        Me.TextBox_RTC_Read_Sec.MaxLength = 2
        Me.TextBox_RTC_Read_Sec.Name = "TextBox_RTC_Read_Sec"
        Me.TextBox_RTC_Read_Sec.ReadOnly = True
        Me.TextBox_RTC_Read_Sec.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Read_Sec.TabIndex = 45
        Me.TextBox_RTC_Read_Sec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_RTC_Read_Min
        '
        Me.TextBox_RTC_Read_Min.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Read_Min.Location = New System.Drawing.Point(76, 228)
        Me.TextBox_RTC_Read_Min.MaxLength = 2
        Me.TextBox_RTC_Read_Min.Name = "TextBox_RTC_Read_Min"
        Me.TextBox_RTC_Read_Min.ReadOnly = True
        Me.TextBox_RTC_Read_Min.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Read_Min.TabIndex = 44
        Me.TextBox_RTC_Read_Min.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_RTC_Read_Hour
        '
        Me.TextBox_RTC_Read_Hour.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Read_Hour.Location = New System.Drawing.Point(33, 228)
        Me.TextBox_RTC_Read_Hour.MaxLength = 2
        Me.TextBox_RTC_Read_Hour.Name = "TextBox_RTC_Read_Hour"
        Me.TextBox_RTC_Read_Hour.ReadOnly = True
        Me.TextBox_RTC_Read_Hour.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Read_Hour.TabIndex = 43
        Me.TextBox_RTC_Read_Hour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(107, 207)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(11, 12)
        Me.Label48.TabIndex = 42
        Me.Label48.Text = "/"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(63, 207)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(11, 12)
        Me.Label49.TabIndex = 41
        Me.Label49.Text = "/"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(14, 206)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(17, 12)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "20"
        '
        'TextBox_RTC_Read_Day
        '
        Me.TextBox_RTC_Read_Day.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Read_Day.Location = New System.Drawing.Point(119, 203)
        Me.TextBox_RTC_Read_Day.MaxLength = 2
        Me.TextBox_RTC_Read_Day.Name = "TextBox_RTC_Read_Day"
        Me.TextBox_RTC_Read_Day.ReadOnly = True
        Me.TextBox_RTC_Read_Day.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Read_Day.TabIndex = 39
        Me.TextBox_RTC_Read_Day.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_RTC_Read_Month
        '
        Me.TextBox_RTC_Read_Month.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Read_Month.Location = New System.Drawing.Point(76, 203)
        Me.TextBox_RTC_Read_Month.MaxLength = 2
        Me.TextBox_RTC_Read_Month.Name = "TextBox_RTC_Read_Month"
        Me.TextBox_RTC_Read_Month.ReadOnly = True
        Me.TextBox_RTC_Read_Month.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Read_Month.TabIndex = 38
        Me.TextBox_RTC_Read_Month.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_RTC_Read_Year
        '
        Me.TextBox_RTC_Read_Year.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Read_Year.Location = New System.Drawing.Point(33, 203)
        Me.TextBox_RTC_Read_Year.MaxLength = 2
        Me.TextBox_RTC_Read_Year.Name = "TextBox_RTC_Read_Year"
        Me.TextBox_RTC_Read_Year.ReadOnly = True
        Me.TextBox_RTC_Read_Year.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Read_Year.TabIndex = 37
        Me.TextBox_RTC_Read_Year.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(110, 181)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(7, 12)
        Me.Label45.TabIndex = 36
        Me.Label45.Text = ":"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(66, 181)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(7, 12)
        Me.Label44.TabIndex = 35
        Me.Label44.Text = ":"
        '
        'TextBox_RTC_Write_Sec
        '
        Me.TextBox_RTC_Write_Sec.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Write_Sec.Location = New System.Drawing.Point(119, 178)
        Me.TextBox_RTC_Write_Sec.MaxLength = 2
        Me.TextBox_RTC_Write_Sec.Name = "TextBox_RTC_Write_Sec"
        Me.TextBox_RTC_Write_Sec.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Write_Sec.TabIndex = 34
        Me.TextBox_RTC_Write_Sec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_RTC_Write_Min
        '
        Me.TextBox_RTC_Write_Min.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Write_Min.Location = New System.Drawing.Point(76, 178)
        Me.TextBox_RTC_Write_Min.MaxLength = 2
        Me.TextBox_RTC_Write_Min.Name = "TextBox_RTC_Write_Min"
        Me.TextBox_RTC_Write_Min.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Write_Min.TabIndex = 33
        Me.TextBox_RTC_Write_Min.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_RTC_Write_Hour
        '
        Me.TextBox_RTC_Write_Hour.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Write_Hour.Location = New System.Drawing.Point(33, 178)
        Me.TextBox_RTC_Write_Hour.MaxLength = 2
        Me.TextBox_RTC_Write_Hour.Name = "TextBox_RTC_Write_Hour"
        Me.TextBox_RTC_Write_Hour.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Write_Hour.TabIndex = 32
        Me.TextBox_RTC_Write_Hour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_RTC_Calendar_Reference
        '
        Me.Button_RTC_Calendar_Reference.Location = New System.Drawing.Point(115, 124)
        Me.Button_RTC_Calendar_Reference.Name = "Button_RTC_Calendar_Reference"
        Me.Button_RTC_Calendar_Reference.Size = New System.Drawing.Size(31, 23)
        Me.Button_RTC_Calendar_Reference.TabIndex = 31
        Me.Button_RTC_Calendar_Reference.Text = "R"
        Me.Button_RTC_Calendar_Reference.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(107, 157)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(11, 12)
        Me.Label43.TabIndex = 30
        Me.Label43.Text = "/"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(63, 157)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(11, 12)
        Me.Label42.TabIndex = 29
        Me.Label42.Text = "/"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(14, 156)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(17, 12)
        Me.Label41.TabIndex = 28
        Me.Label41.Text = "20"
        '
        'TextBox_RTC_Write_Day
        '
        Me.TextBox_RTC_Write_Day.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Write_Day.Location = New System.Drawing.Point(119, 153)
        Me.TextBox_RTC_Write_Day.MaxLength = 2
        Me.TextBox_RTC_Write_Day.Name = "TextBox_RTC_Write_Day"
        Me.TextBox_RTC_Write_Day.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Write_Day.TabIndex = 27
        Me.TextBox_RTC_Write_Day.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_RTC_Write_Month
        '
        Me.TextBox_RTC_Write_Month.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Write_Month.Location = New System.Drawing.Point(76, 153)
        Me.TextBox_RTC_Write_Month.MaxLength = 2
        Me.TextBox_RTC_Write_Month.Name = "TextBox_RTC_Write_Month"
        Me.TextBox_RTC_Write_Month.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Write_Month.TabIndex = 26
        Me.TextBox_RTC_Write_Month.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_RTC_Write_Year
        '
        Me.TextBox_RTC_Write_Year.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Write_Year.Location = New System.Drawing.Point(33, 153)
        Me.TextBox_RTC_Write_Year.MaxLength = 2
        Me.TextBox_RTC_Write_Year.Name = "TextBox_RTC_Write_Year"
        Me.TextBox_RTC_Write_Year.Size = New System.Drawing.Size(29, 19)
        Me.TextBox_RTC_Write_Year.TabIndex = 25
        Me.TextBox_RTC_Write_Year.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Write_Calendar
        '
        Me.Button_Write_Calendar.Location = New System.Drawing.Point(8, 124)
        Me.Button_Write_Calendar.Name = "Button_Write_Calendar"
        Me.Button_Write_Calendar.Size = New System.Drawing.Size(102, 23)
        Me.Button_Write_Calendar.TabIndex = 2
        Me.Button_Write_Calendar.Text = "Write Calendar"
        Me.Button_Write_Calendar.UseVisualStyleBackColor = True
        '
        'Button_RTC_Counter_Clear
        '
        Me.Button_RTC_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_RTC_Counter_Clear.Location = New System.Drawing.Point(115, 45)
        Me.Button_RTC_Counter_Clear.Name = "Button_RTC_Counter_Clear"
        Me.Button_RTC_Counter_Clear.Size = New System.Drawing.Size(31, 23)
        Me.Button_RTC_Counter_Clear.TabIndex = 24
        Me.Button_RTC_Counter_Clear.Text = "C"
        Me.Button_RTC_Counter_Clear.UseVisualStyleBackColor = False
        '
        'TextBox_RTC_Verify_NG
        '
        Me.TextBox_RTC_Verify_NG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_Verify_NG.Location = New System.Drawing.Point(81, 99)
        Me.TextBox_RTC_Verify_NG.MaxLength = 9
        Me.TextBox_RTC_Verify_NG.Name = "TextBox_RTC_Verify_NG"
        Me.TextBox_RTC_Verify_NG.ReadOnly = True
        Me.TextBox_RTC_Verify_NG.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_RTC_Verify_NG.TabIndex = 23
        Me.TextBox_RTC_Verify_NG.Text = "0"
        Me.TextBox_RTC_Verify_NG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_RTC_OK
        '
        Me.TextBox_RTC_OK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RTC_OK.Location = New System.Drawing.Point(81, 74)
        Me.TextBox_RTC_OK.MaxLength = 9
        Me.TextBox_RTC_OK.Name = "TextBox_RTC_OK"
        Me.TextBox_RTC_OK.ReadOnly = True
        Me.TextBox_RTC_OK.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_RTC_OK.TabIndex = 22
        Me.TextBox_RTC_OK.Text = "0"
        Me.TextBox_RTC_OK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 102)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 12)
        Me.Label39.TabIndex = 21
        Me.Label39.Text = "Verify NG"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 77)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 12)
        Me.Label40.TabIndex = 20
        Me.Label40.Text = "OK"
        '
        'Button_RTC_Test_Data_Verify
        '
        Me.Button_RTC_Test_Data_Verify.Location = New System.Drawing.Point(5, 45)
        Me.Button_RTC_Test_Data_Verify.Name = "Button_RTC_Test_Data_Verify"
        Me.Button_RTC_Test_Data_Verify.Size = New System.Drawing.Size(105, 23)
        Me.Button_RTC_Test_Data_Verify.TabIndex = 17
        Me.Button_RTC_Test_Data_Verify.Text = "Test Data Verify"
        Me.Button_RTC_Test_Data_Verify.UseVisualStyleBackColor = True
        '
        'Button_RTC_Test_Data_Write
        '
        Me.Button_RTC_Test_Data_Write.BackColor = System.Drawing.Color.Transparent
        Me.Button_RTC_Test_Data_Write.Location = New System.Drawing.Point(6, 18)
        Me.Button_RTC_Test_Data_Write.Name = "Button_RTC_Test_Data_Write"
        Me.Button_RTC_Test_Data_Write.Size = New System.Drawing.Size(141, 23)
        Me.Button_RTC_Test_Data_Write.TabIndex = 4
        Me.Button_RTC_Test_Data_Write.Text = "Test Data Write"
        Me.Button_RTC_Test_Data_Write.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button_Quit)
        Me.GroupBox10.Controls.Add(Me.Button_WDT_Reset)
        Me.GroupBox10.Location = New System.Drawing.Point(676, 358)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(153, 76)
        Me.GroupBox10.TabIndex = 20
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Other"
        '
        'Button_Quit
        '
        Me.Button_Quit.BackColor = System.Drawing.Color.Transparent
        Me.Button_Quit.Location = New System.Drawing.Point(6, 43)
        Me.Button_Quit.Name = "Button_Quit"
        Me.Button_Quit.Size = New System.Drawing.Size(142, 23)
        Me.Button_Quit.TabIndex = 20
        Me.Button_Quit.Text = "Quit"
        Me.Button_Quit.UseVisualStyleBackColor = False
        '
        'Button_WDT_Reset
        '
        Me.Button_WDT_Reset.BackColor = System.Drawing.Color.Transparent
        Me.Button_WDT_Reset.Location = New System.Drawing.Point(6, 18)
        Me.Button_WDT_Reset.Name = "Button_WDT_Reset"
        Me.Button_WDT_Reset.Size = New System.Drawing.Size(142, 23)
        Me.Button_WDT_Reset.TabIndex = 18
        Me.Button_WDT_Reset.Text = "WDT Reset"
        Me.Button_WDT_Reset.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Button_Test_GPIO)
        Me.GroupBox9.Controls.Add(Me.Button_Set_Counter)
        Me.GroupBox9.Controls.Add(Me.Button_All_Counter_Clear)
        Me.GroupBox9.Controls.Add(Me.Button_All_Start)
        Me.GroupBox9.Controls.Add(Me.TextBox_Status_SW2_8)
        Me.GroupBox9.Controls.Add(Me.Button_All_Stop)
        Me.GroupBox9.Controls.Add(Me.TextBox_Status_SW2_7)
        Me.GroupBox9.Controls.Add(Me.TextBox_Status_SW2_6)
        Me.GroupBox9.Controls.Add(Me.TextBox_Status_SW2_5)
        Me.GroupBox9.Controls.Add(Me.TextBox_Status_SW2_4)
        Me.GroupBox9.Controls.Add(Me.TextBox_Status_Temp)
        Me.GroupBox9.Controls.Add(Me.Label38)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.Controls.Add(Me.TextBox_Status_Battery)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Location = New System.Drawing.Point(676, 14)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(153, 338)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Status"
        '
        'Button_Test_GPIO
        '
        Me.Button_Test_GPIO.Location = New System.Drawing.Point(5, 276)
        Me.Button_Test_GPIO.Name = "Button_Test_GPIO"
        Me.Button_Test_GPIO.Size = New System.Drawing.Size(142, 23)
        Me.Button_Test_GPIO.TabIndex = 37
        Me.Button_Test_GPIO.Text = "Test GPIO"
        Me.Button_Test_GPIO.UseVisualStyleBackColor = True
        Me.Button_Test_GPIO.Visible = False
        '
        'Button_Set_Counter
        '
        Me.Button_Set_Counter.Location = New System.Drawing.Point(5, 199)
        Me.Button_Set_Counter.Name = "Button_Set_Counter"
        Me.Button_Set_Counter.Size = New System.Drawing.Size(142, 23)
        Me.Button_Set_Counter.TabIndex = 36
        Me.Button_Set_Counter.Text = "Set Counter"
        Me.Button_Set_Counter.UseVisualStyleBackColor = True
        Me.Button_Set_Counter.Visible = False
        '
        'Button_All_Counter_Clear
        '
        Me.Button_All_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_All_Counter_Clear.Location = New System.Drawing.Point(6, 249)
        Me.Button_All_Counter_Clear.Name = "Button_All_Counter_Clear"
        Me.Button_All_Counter_Clear.Size = New System.Drawing.Size(141, 23)
        Me.Button_All_Counter_Clear.TabIndex = 19
        Me.Button_All_Counter_Clear.Text = "All Counter Clear"
        Me.Button_All_Counter_Clear.UseVisualStyleBackColor = False
        Me.Button_All_Counter_Clear.Visible = False
        '
        'Button_All_Start
        '
        Me.Button_All_Start.Location = New System.Drawing.Point(6, 224)
        Me.Button_All_Start.Name = "Button_All_Start"
        Me.Button_All_Start.Size = New System.Drawing.Size(68, 23)
        Me.Button_All_Start.TabIndex = 4
        Me.Button_All_Start.Text = "All Start"
        Me.Button_All_Start.UseVisualStyleBackColor = True
        Me.Button_All_Start.Visible = False
        '
        'TextBox_Status_SW2_8
        '
        Me.TextBox_Status_SW2_8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_Status_SW2_8.Location = New System.Drawing.Point(81, 170)
        Me.TextBox_Status_SW2_8.MaxLength = 9
        Me.TextBox_Status_SW2_8.Name = "TextBox_Status_SW2_8"
        Me.TextBox_Status_SW2_8.ReadOnly = True
        Me.TextBox_Status_SW2_8.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_Status_SW2_8.TabIndex = 31
        Me.TextBox_Status_SW2_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_All_Stop
        '
        Me.Button_All_Stop.Location = New System.Drawing.Point(79, 224)
        Me.Button_All_Stop.Name = "Button_All_Stop"
        Me.Button_All_Stop.Size = New System.Drawing.Size(68, 23)
        Me.Button_All_Stop.TabIndex = 17
        Me.Button_All_Stop.Text = "All Stop"
        Me.Button_All_Stop.UseVisualStyleBackColor = True
        Me.Button_All_Stop.Visible = False
        '
        'TextBox_Status_SW2_7
        '
        Me.TextBox_Status_SW2_7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_Status_SW2_7.Location = New System.Drawing.Point(81, 145)
        Me.TextBox_Status_SW2_7.MaxLength = 9
        Me.TextBox_Status_SW2_7.Name = "TextBox_Status_SW2_7"
        Me.TextBox_Status_SW2_7.ReadOnly = True
        Me.TextBox_Status_SW2_7.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_Status_SW2_7.TabIndex = 30
        Me.TextBox_Status_SW2_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Status_SW2_6
        '
        Me.TextBox_Status_SW2_6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_Status_SW2_6.Location = New System.Drawing.Point(81, 120)
        Me.TextBox_Status_SW2_6.MaxLength = 9
        Me.TextBox_Status_SW2_6.Name = "TextBox_Status_SW2_6"
        Me.TextBox_Status_SW2_6.ReadOnly = True
        Me.TextBox_Status_SW2_6.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_Status_SW2_6.TabIndex = 29
        Me.TextBox_Status_SW2_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Status_SW2_5
        '
        Me.TextBox_Status_SW2_5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_Status_SW2_5.Location = New System.Drawing.Point(81, 95)
        Me.TextBox_Status_SW2_5.MaxLength = 9
        Me.TextBox_Status_SW2_5.Name = "TextBox_Status_SW2_5"
        Me.TextBox_Status_SW2_5.ReadOnly = True
        Me.TextBox_Status_SW2_5.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_Status_SW2_5.TabIndex = 28
        Me.TextBox_Status_SW2_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Status_SW2_4
        '
        Me.TextBox_Status_SW2_4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_Status_SW2_4.Location = New System.Drawing.Point(81, 70)
        Me.TextBox_Status_SW2_4.MaxLength = 9
        Me.TextBox_Status_SW2_4.Name = "TextBox_Status_SW2_4"
        Me.TextBox_Status_SW2_4.ReadOnly = True
        Me.TextBox_Status_SW2_4.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_Status_SW2_4.TabIndex = 27
        Me.TextBox_Status_SW2_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Status_Temp
        '
        Me.TextBox_Status_Temp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_Status_Temp.Location = New System.Drawing.Point(81, 45)
        Me.TextBox_Status_Temp.MaxLength = 9
        Me.TextBox_Status_Temp.Name = "TextBox_Status_Temp"
        Me.TextBox_Status_Temp.ReadOnly = True
        Me.TextBox_Status_Temp.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_Status_Temp.TabIndex = 26
        Me.TextBox_Status_Temp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 173)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(39, 12)
        Me.Label38.TabIndex = 25
        Me.Label38.Text = "SW2-8"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 148)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(39, 12)
        Me.Label37.TabIndex = 24
        Me.Label37.Text = "SW2-7"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 123)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 12)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "SW2-6"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(3, 98)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 12)
        Me.Label35.TabIndex = 22
        Me.Label35.Text = "SW2-5"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 73)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(39, 12)
        Me.Label34.TabIndex = 21
        Me.Label34.Text = "SW2-4"
        '
        'TextBox_Status_Battery
        '
        Me.TextBox_Status_Battery.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_Status_Battery.Location = New System.Drawing.Point(81, 20)
        Me.TextBox_Status_Battery.MaxLength = 9
        Me.TextBox_Status_Battery.Name = "TextBox_Status_Battery"
        Me.TextBox_Status_Battery.ReadOnly = True
        Me.TextBox_Status_Battery.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_Status_Battery.TabIndex = 20
        Me.TextBox_Status_Battery.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 12)
        Me.Label30.TabIndex = 16
        Me.Label30.Text = "Temp [deg]"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 23)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 12)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "Battery"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox_RS232C_Non_Rsp)
        Me.GroupBox8.Controls.Add(Me.TextBox_RS232C_Verify_NG)
        Me.GroupBox8.Controls.Add(Me.TextBox_RS232C_OK)
        Me.GroupBox8.Controls.Add(Me.TextBox_RS232C_Num)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.Button_RS232C_Counter_Clear)
        Me.GroupBox8.Controls.Add(Me.Button_RS232C_Start_Stop)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 280)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(153, 154)
        Me.GroupBox8.TabIndex = 18
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "RS-232C"
        '
        'TextBox_RS232C_Non_Rsp
        '
        Me.TextBox_RS232C_Non_Rsp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RS232C_Non_Rsp.Location = New System.Drawing.Point(81, 122)
        Me.TextBox_RS232C_Non_Rsp.MaxLength = 9
        Me.TextBox_RS232C_Non_Rsp.Name = "TextBox_RS232C_Non_Rsp"
        Me.TextBox_RS232C_Non_Rsp.ReadOnly = True
        Me.TextBox_RS232C_Non_Rsp.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_RS232C_Non_Rsp.TabIndex = 20
        Me.TextBox_RS232C_Non_Rsp.Text = "0"
        Me.TextBox_RS232C_Non_Rsp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_RS232C_Verify_NG
        '
        Me.TextBox_RS232C_Verify_NG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RS232C_Verify_NG.Location = New System.Drawing.Point(81, 97)
        Me.TextBox_RS232C_Verify_NG.MaxLength = 9
        Me.TextBox_RS232C_Verify_NG.Name = "TextBox_RS232C_Verify_NG"
        Me.TextBox_RS232C_Verify_NG.ReadOnly = True
        Me.TextBox_RS232C_Verify_NG.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_RS232C_Verify_NG.TabIndex = 19
        Me.TextBox_RS232C_Verify_NG.Text = "0"
        Me.TextBox_RS232C_Verify_NG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_RS232C_OK
        '
        Me.TextBox_RS232C_OK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RS232C_OK.Location = New System.Drawing.Point(81, 72)
        Me.TextBox_RS232C_OK.MaxLength = 9
        Me.TextBox_RS232C_OK.Name = "TextBox_RS232C_OK"
        Me.TextBox_RS232C_OK.ReadOnly = True
        Me.TextBox_RS232C_OK.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_RS232C_OK.TabIndex = 18
        Me.TextBox_RS232C_OK.Text = "0"
        Me.TextBox_RS232C_OK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_RS232C_Num
        '
        Me.TextBox_RS232C_Num.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_RS232C_Num.Location = New System.Drawing.Point(81, 47)
        Me.TextBox_RS232C_Num.MaxLength = 9
        Me.TextBox_RS232C_Num.Name = "TextBox_RS232C_Num"
        Me.TextBox_RS232C_Num.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_RS232C_Num.TabIndex = 17
        Me.TextBox_RS232C_Num.Text = "0"
        Me.TextBox_RS232C_Num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 125)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 12)
        Me.Label26.TabIndex = 16
        Me.Label26.Text = "Non Rsp"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 100)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(56, 12)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "Verify NG"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 12)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "OK"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 12)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "Num"
        '
        'Button_RS232C_Counter_Clear
        '
        Me.Button_RS232C_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_RS232C_Counter_Clear.Location = New System.Drawing.Point(116, 18)
        Me.Button_RS232C_Counter_Clear.Name = "Button_RS232C_Counter_Clear"
        Me.Button_RS232C_Counter_Clear.Size = New System.Drawing.Size(31, 23)
        Me.Button_RS232C_Counter_Clear.TabIndex = 12
        Me.Button_RS232C_Counter_Clear.Text = "C"
        Me.Button_RS232C_Counter_Clear.UseVisualStyleBackColor = False
        '
        'Button_RS232C_Start_Stop
        '
        Me.Button_RS232C_Start_Stop.Location = New System.Drawing.Point(6, 18)
        Me.Button_RS232C_Start_Stop.Name = "Button_RS232C_Start_Stop"
        Me.Button_RS232C_Start_Stop.Size = New System.Drawing.Size(104, 23)
        Me.Button_RS232C_Start_Stop.TabIndex = 4
        Me.Button_RS232C_Start_Stop.Text = "Start / Stop"
        Me.Button_RS232C_Start_Stop.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.TextBox_SDC_Status)
        Me.GroupBox7.Controls.Add(Me.TextBox_SDC_Verify_NG2)
        Me.GroupBox7.Controls.Add(Me.TextBox_SDC_Verify_NG1)
        Me.GroupBox7.Controls.Add(Me.TextBox_SDC_OK)
        Me.GroupBox7.Controls.Add(Me.TextBox_SDC_Num)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Button_SDC_Counter_Clear)
        Me.GroupBox7.Controls.Add(Me.Button_SDC_Start_Stop)
        Me.GroupBox7.Location = New System.Drawing.Point(506, 213)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(153, 221)
        Me.GroupBox7.TabIndex = 17
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "SD Card"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 151)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 12)
        Me.Label32.TabIndex = 23
        Me.Label32.Text = "Status"
        '
        'TextBox_SDC_Status
        '
        Me.TextBox_SDC_Status.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDC_Status.Location = New System.Drawing.Point(81, 148)
        Me.TextBox_SDC_Status.MaxLength = 9
        Me.TextBox_SDC_Status.Name = "TextBox_SDC_Status"
        Me.TextBox_SDC_Status.ReadOnly = True
        Me.TextBox_SDC_Status.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDC_Status.TabIndex = 22
        Me.TextBox_SDC_Status.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_SDC_Verify_NG2
        '
        Me.TextBox_SDC_Verify_NG2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDC_Verify_NG2.Location = New System.Drawing.Point(81, 122)
        Me.TextBox_SDC_Verify_NG2.MaxLength = 9
        Me.TextBox_SDC_Verify_NG2.Name = "TextBox_SDC_Verify_NG2"
        Me.TextBox_SDC_Verify_NG2.ReadOnly = True
        Me.TextBox_SDC_Verify_NG2.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDC_Verify_NG2.TabIndex = 20
        Me.TextBox_SDC_Verify_NG2.Text = "0"
        Me.TextBox_SDC_Verify_NG2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_SDC_Verify_NG1
        '
        Me.TextBox_SDC_Verify_NG1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDC_Verify_NG1.Location = New System.Drawing.Point(81, 97)
        Me.TextBox_SDC_Verify_NG1.MaxLength = 9
        Me.TextBox_SDC_Verify_NG1.Name = "TextBox_SDC_Verify_NG1"
        Me.TextBox_SDC_Verify_NG1.ReadOnly = True
        Me.TextBox_SDC_Verify_NG1.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDC_Verify_NG1.TabIndex = 19
        Me.TextBox_SDC_Verify_NG1.Text = "0"
        Me.TextBox_SDC_Verify_NG1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_SDC_OK
        '
        Me.TextBox_SDC_OK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDC_OK.Location = New System.Drawing.Point(81, 72)
        Me.TextBox_SDC_OK.MaxLength = 9
        Me.TextBox_SDC_OK.Name = "TextBox_SDC_OK"
        Me.TextBox_SDC_OK.ReadOnly = True
        Me.TextBox_SDC_OK.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDC_OK.TabIndex = 18
        Me.TextBox_SDC_OK.Text = "0"
        Me.TextBox_SDC_OK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_SDC_Num
        '
        Me.TextBox_SDC_Num.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDC_Num.Location = New System.Drawing.Point(81, 47)
        Me.TextBox_SDC_Num.MaxLength = 9
        Me.TextBox_SDC_Num.Name = "TextBox_SDC_Num"
        Me.TextBox_SDC_Num.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDC_Num.TabIndex = 17
        Me.TextBox_SDC_Num.Text = "0"
        Me.TextBox_SDC_Num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 125)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 12)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "Verify NG2"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 100)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 12)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Verify NG1"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 75)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(20, 12)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "OK"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 50)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(28, 12)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "Num"
        '
        'Button_SDC_Counter_Clear
        '
        Me.Button_SDC_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_SDC_Counter_Clear.Location = New System.Drawing.Point(116, 18)
        Me.Button_SDC_Counter_Clear.Name = "Button_SDC_Counter_Clear"
        Me.Button_SDC_Counter_Clear.Size = New System.Drawing.Size(31, 23)
        Me.Button_SDC_Counter_Clear.TabIndex = 12
        Me.Button_SDC_Counter_Clear.Text = "C"
        Me.Button_SDC_Counter_Clear.UseVisualStyleBackColor = False
        '
        'Button_SDC_Start_Stop
        '
        Me.Button_SDC_Start_Stop.Location = New System.Drawing.Point(6, 18)
        Me.Button_SDC_Start_Stop.Name = "Button_SDC_Start_Stop"
        Me.Button_SDC_Start_Stop.Size = New System.Drawing.Size(104, 23)
        Me.Button_SDC_Start_Stop.TabIndex = 4
        Me.Button_SDC_Start_Stop.Text = "Start / Stop"
        Me.Button_SDC_Start_Stop.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox_USBD_Non_Rsp)
        Me.GroupBox6.Controls.Add(Me.Button_Read_Dipsw)
        Me.GroupBox6.Controls.Add(Me.TextBox_USBD_Verify_NG)
        Me.GroupBox6.Controls.Add(Me.TextBox_USBD_OK)
        Me.GroupBox6.Controls.Add(Me.Button_Read_Temp)
        Me.GroupBox6.Controls.Add(Me.TextBox_USBD_Num)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Button_Read_Battery)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Button_Read_Calendar)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Button_USBD_Counter_Clear)
        Me.GroupBox6.Controls.Add(Me.Button_USBD_Start_Stop)
        Me.GroupBox6.Location = New System.Drawing.Point(341, 213)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(153, 221)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "USB Device"
        '
        'TextBox_USBD_Non_Rsp
        '
        Me.TextBox_USBD_Non_Rsp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBD_Non_Rsp.Location = New System.Drawing.Point(81, 122)
        Me.TextBox_USBD_Non_Rsp.MaxLength = 9
        Me.TextBox_USBD_Non_Rsp.Name = "TextBox_USBD_Non_Rsp"
        Me.TextBox_USBD_Non_Rsp.ReadOnly = True
        Me.TextBox_USBD_Non_Rsp.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBD_Non_Rsp.TabIndex = 20
        Me.TextBox_USBD_Non_Rsp.Text = "0"
        Me.TextBox_USBD_Non_Rsp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button_Read_Dipsw
        '
        Me.Button_Read_Dipsw.Location = New System.Drawing.Point(79, 193)
        Me.Button_Read_Dipsw.Name = "Button_Read_Dipsw"
        Me.Button_Read_Dipsw.Size = New System.Drawing.Size(68, 23)
        Me.Button_Read_Dipsw.TabIndex = 35
        Me.Button_Read_Dipsw.Text = "Dipsw"
        Me.Button_Read_Dipsw.UseVisualStyleBackColor = True
        Me.Button_Read_Dipsw.Visible = False
        '
        'TextBox_USBD_Verify_NG
        '
        Me.TextBox_USBD_Verify_NG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBD_Verify_NG.Location = New System.Drawing.Point(81, 97)
        Me.TextBox_USBD_Verify_NG.MaxLength = 9
        Me.TextBox_USBD_Verify_NG.Name = "TextBox_USBD_Verify_NG"
        Me.TextBox_USBD_Verify_NG.ReadOnly = True
        Me.TextBox_USBD_Verify_NG.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBD_Verify_NG.TabIndex = 19
        Me.TextBox_USBD_Verify_NG.Text = "0"
        Me.TextBox_USBD_Verify_NG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_USBD_OK
        '
        Me.TextBox_USBD_OK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBD_OK.Location = New System.Drawing.Point(81, 72)
        Me.TextBox_USBD_OK.MaxLength = 9
        Me.TextBox_USBD_OK.Name = "TextBox_USBD_OK"
        Me.TextBox_USBD_OK.ReadOnly = True
        Me.TextBox_USBD_OK.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBD_OK.TabIndex = 18
        Me.TextBox_USBD_OK.Text = "0"
        Me.TextBox_USBD_OK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button_Read_Temp
        '
        Me.Button_Read_Temp.Location = New System.Drawing.Point(79, 164)
        Me.Button_Read_Temp.Name = "Button_Read_Temp"
        Me.Button_Read_Temp.Size = New System.Drawing.Size(68, 23)
        Me.Button_Read_Temp.TabIndex = 34
        Me.Button_Read_Temp.Text = "Temp"
        Me.Button_Read_Temp.UseVisualStyleBackColor = True
        Me.Button_Read_Temp.Visible = False
        '
        'TextBox_USBD_Num
        '
        Me.TextBox_USBD_Num.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBD_Num.Location = New System.Drawing.Point(81, 47)
        Me.TextBox_USBD_Num.MaxLength = 9
        Me.TextBox_USBD_Num.Name = "TextBox_USBD_Num"
        Me.TextBox_USBD_Num.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBD_Num.TabIndex = 17
        Me.TextBox_USBD_Num.Text = "0"
        Me.TextBox_USBD_Num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 125)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 12)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Non Rsp"
        '
        'Button_Read_Battery
        '
        Me.Button_Read_Battery.Location = New System.Drawing.Point(8, 164)
        Me.Button_Read_Battery.Name = "Button_Read_Battery"
        Me.Button_Read_Battery.Size = New System.Drawing.Size(68, 23)
        Me.Button_Read_Battery.TabIndex = 33
        Me.Button_Read_Battery.Text = "Battery"
        Me.Button_Read_Battery.UseVisualStyleBackColor = True
        Me.Button_Read_Battery.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 12)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Verify NG"
        '
        'Button_Read_Calendar
        '
        Me.Button_Read_Calendar.Location = New System.Drawing.Point(8, 192)
        Me.Button_Read_Calendar.Name = "Button_Read_Calendar"
        Me.Button_Read_Calendar.Size = New System.Drawing.Size(68, 23)
        Me.Button_Read_Calendar.TabIndex = 32
        Me.Button_Read_Calendar.Text = "Calendar"
        Me.Button_Read_Calendar.UseVisualStyleBackColor = True
        Me.Button_Read_Calendar.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 12)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "OK"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 12)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Num"
        '
        'Button_USBD_Counter_Clear
        '
        Me.Button_USBD_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_USBD_Counter_Clear.Location = New System.Drawing.Point(116, 18)
        Me.Button_USBD_Counter_Clear.Name = "Button_USBD_Counter_Clear"
        Me.Button_USBD_Counter_Clear.Size = New System.Drawing.Size(31, 23)
        Me.Button_USBD_Counter_Clear.TabIndex = 12
        Me.Button_USBD_Counter_Clear.Text = "C"
        Me.Button_USBD_Counter_Clear.UseVisualStyleBackColor = False
        '
        'Button_USBD_Start_Stop
        '
        Me.Button_USBD_Start_Stop.Location = New System.Drawing.Point(6, 18)
        Me.Button_USBD_Start_Stop.Name = "Button_USBD_Start_Stop"
        Me.Button_USBD_Start_Stop.Size = New System.Drawing.Size(104, 23)
        Me.Button_USBD_Start_Stop.TabIndex = 4
        Me.Button_USBD_Start_Stop.Text = "Start / Stop"
        Me.Button_USBD_Start_Stop.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox_USBM_Status)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.TextBox_USBM_Verify_NG2)
        Me.GroupBox5.Controls.Add(Me.TextBox_USBM_Verify_NG1)
        Me.GroupBox5.Controls.Add(Me.TextBox_USBM_OK)
        Me.GroupBox5.Controls.Add(Me.TextBox_USBM_Num)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Button_USBM_Counter_Clear)
        Me.GroupBox5.Controls.Add(Me.Button_USBM_Start_Stop)
        Me.GroupBox5.Location = New System.Drawing.Point(341, 14)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(153, 195)
        Me.GroupBox5.TabIndex = 15
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "USB Memory"
        '
        'TextBox_USBM_Status
        '
        Me.TextBox_USBM_Status.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBM_Status.Location = New System.Drawing.Point(81, 147)
        Me.TextBox_USBM_Status.MaxLength = 9
        Me.TextBox_USBM_Status.Name = "TextBox_USBM_Status"
        Me.TextBox_USBM_Status.ReadOnly = True
        Me.TextBox_USBM_Status.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBM_Status.TabIndex = 22
        Me.TextBox_USBM_Status.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 150)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(38, 12)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Status"
        '
        'TextBox_USBM_Verify_NG2
        '
        Me.TextBox_USBM_Verify_NG2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBM_Verify_NG2.Location = New System.Drawing.Point(81, 122)
        Me.TextBox_USBM_Verify_NG2.MaxLength = 9
        Me.TextBox_USBM_Verify_NG2.Name = "TextBox_USBM_Verify_NG2"
        Me.TextBox_USBM_Verify_NG2.ReadOnly = True
        Me.TextBox_USBM_Verify_NG2.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBM_Verify_NG2.TabIndex = 20
        Me.TextBox_USBM_Verify_NG2.Text = "0"
        Me.TextBox_USBM_Verify_NG2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_USBM_Verify_NG1
        '
        Me.TextBox_USBM_Verify_NG1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBM_Verify_NG1.Location = New System.Drawing.Point(81, 97)
        Me.TextBox_USBM_Verify_NG1.MaxLength = 9
        Me.TextBox_USBM_Verify_NG1.Name = "TextBox_USBM_Verify_NG1"
        Me.TextBox_USBM_Verify_NG1.ReadOnly = True
        Me.TextBox_USBM_Verify_NG1.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBM_Verify_NG1.TabIndex = 19
        Me.TextBox_USBM_Verify_NG1.Text = "0"
        Me.TextBox_USBM_Verify_NG1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_USBM_OK
        '
        Me.TextBox_USBM_OK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBM_OK.Location = New System.Drawing.Point(81, 72)
        Me.TextBox_USBM_OK.MaxLength = 9
        Me.TextBox_USBM_OK.Name = "TextBox_USBM_OK"
        Me.TextBox_USBM_OK.ReadOnly = True
        Me.TextBox_USBM_OK.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBM_OK.TabIndex = 18
        Me.TextBox_USBM_OK.Text = "0"
        Me.TextBox_USBM_OK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_USBM_Num
        '
        Me.TextBox_USBM_Num.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_USBM_Num.Location = New System.Drawing.Point(81, 47)
        Me.TextBox_USBM_Num.MaxLength = 9
        Me.TextBox_USBM_Num.Name = "TextBox_USBM_Num"
        Me.TextBox_USBM_Num.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_USBM_Num.TabIndex = 17
        Me.TextBox_USBM_Num.Text = "0"
        Me.TextBox_USBM_Num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 125)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 12)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Verify NG2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 100)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 12)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Verify NG1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 75)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 12)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "OK"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 12)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Num"
        '
        'Button_USBM_Counter_Clear
        '
        Me.Button_USBM_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_USBM_Counter_Clear.Location = New System.Drawing.Point(116, 18)
        Me.Button_USBM_Counter_Clear.Name = "Button_USBM_Counter_Clear"
        Me.Button_USBM_Counter_Clear.Size = New System.Drawing.Size(31, 23)
        Me.Button_USBM_Counter_Clear.TabIndex = 12
        Me.Button_USBM_Counter_Clear.Text = "C"
        Me.Button_USBM_Counter_Clear.UseVisualStyleBackColor = False
        '
        'Button_USBM_Start_Stop
        '
        Me.Button_USBM_Start_Stop.Location = New System.Drawing.Point(6, 18)
        Me.Button_USBM_Start_Stop.Name = "Button_USBM_Start_Stop"
        Me.Button_USBM_Start_Stop.Size = New System.Drawing.Size(104, 23)
        Me.Button_USBM_Start_Stop.TabIndex = 4
        Me.Button_USBM_Start_Stop.Text = "Start / Stop"
        Me.Button_USBM_Start_Stop.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox_ETH_Non_Rsp)
        Me.GroupBox4.Controls.Add(Me.TextBox_ETH_Verify_NG)
        Me.GroupBox4.Controls.Add(Me.TextBox_ETH_OK)
        Me.GroupBox4.Controls.Add(Me.TextBox_ETH_Num)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Button_ETH_Counter_Clear)
        Me.GroupBox4.Controls.Add(Me.Button_ETH_Start_Stop)
        Me.GroupBox4.Location = New System.Drawing.Point(508, 14)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(153, 195)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ethernet"
        '
        'TextBox_ETH_Non_Rsp
        '
        Me.TextBox_ETH_Non_Rsp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_ETH_Non_Rsp.Location = New System.Drawing.Point(81, 122)
        Me.TextBox_ETH_Non_Rsp.MaxLength = 9
        Me.TextBox_ETH_Non_Rsp.Name = "TextBox_ETH_Non_Rsp"
        Me.TextBox_ETH_Non_Rsp.ReadOnly = True
        Me.TextBox_ETH_Non_Rsp.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_ETH_Non_Rsp.TabIndex = 20
        Me.TextBox_ETH_Non_Rsp.Text = "0"
        Me.TextBox_ETH_Non_Rsp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_ETH_Verify_NG
        '
        Me.TextBox_ETH_Verify_NG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_ETH_Verify_NG.Location = New System.Drawing.Point(81, 97)
        Me.TextBox_ETH_Verify_NG.MaxLength = 9
        Me.TextBox_ETH_Verify_NG.Name = "TextBox_ETH_Verify_NG"
        Me.TextBox_ETH_Verify_NG.ReadOnly = True
        Me.TextBox_ETH_Verify_NG.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_ETH_Verify_NG.TabIndex = 19
        Me.TextBox_ETH_Verify_NG.Text = "0"
        Me.TextBox_ETH_Verify_NG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_ETH_OK
        '
        Me.TextBox_ETH_OK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_ETH_OK.Location = New System.Drawing.Point(81, 72)
        Me.TextBox_ETH_OK.MaxLength = 9
        Me.TextBox_ETH_OK.Name = "TextBox_ETH_OK"
        Me.TextBox_ETH_OK.ReadOnly = True
        Me.TextBox_ETH_OK.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_ETH_OK.TabIndex = 18
        Me.TextBox_ETH_OK.Text = "0"
        Me.TextBox_ETH_OK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_ETH_Num
        '
        Me.TextBox_ETH_Num.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_ETH_Num.Location = New System.Drawing.Point(81, 47)
        Me.TextBox_ETH_Num.MaxLength = 9
        Me.TextBox_ETH_Num.Name = "TextBox_ETH_Num"
        Me.TextBox_ETH_Num.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_ETH_Num.TabIndex = 17
        Me.TextBox_ETH_Num.Text = "0"
        Me.TextBox_ETH_Num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 125)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 12)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Non Rsp"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 12)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Verify NG"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 12)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "OK"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 12)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Num"
        '
        'Button_ETH_Counter_Clear
        '
        Me.Button_ETH_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_ETH_Counter_Clear.Location = New System.Drawing.Point(116, 18)
        Me.Button_ETH_Counter_Clear.Name = "Button_ETH_Counter_Clear"
        Me.Button_ETH_Counter_Clear.Size = New System.Drawing.Size(31, 23)
        Me.Button_ETH_Counter_Clear.TabIndex = 12
        Me.Button_ETH_Counter_Clear.Text = "C"
        Me.Button_ETH_Counter_Clear.UseVisualStyleBackColor = False
        '
        'Button_ETH_Start_Stop
        '
        Me.Button_ETH_Start_Stop.Location = New System.Drawing.Point(6, 18)
        Me.Button_ETH_Start_Stop.Name = "Button_ETH_Start_Stop"
        Me.Button_ETH_Start_Stop.Size = New System.Drawing.Size(104, 23)
        Me.Button_ETH_Start_Stop.TabIndex = 4
        Me.Button_ETH_Start_Stop.Text = "Start / Stop"
        Me.Button_ETH_Start_Stop.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_SDRAM_Verify_NG2)
        Me.GroupBox2.Controls.Add(Me.TextBox_SDRAM_Verify_NG1)
        Me.GroupBox2.Controls.Add(Me.TextBox_SDRAM_OK)
        Me.GroupBox2.Controls.Add(Me.TextBox_SDRAM_Num)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Button_SDRAM_Counter_Clear)
        Me.GroupBox2.Controls.Add(Me.Button_SDRAM_Start_Stop)
        Me.GroupBox2.Location = New System.Drawing.Point(173, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(153, 195)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "SDRAM"
        '
        'TextBox_SDRAM_Verify_NG2
        '
        Me.TextBox_SDRAM_Verify_NG2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDRAM_Verify_NG2.Location = New System.Drawing.Point(81, 122)
        Me.TextBox_SDRAM_Verify_NG2.MaxLength = 9
        Me.TextBox_SDRAM_Verify_NG2.Name = "TextBox_SDRAM_Verify_NG2"
        Me.TextBox_SDRAM_Verify_NG2.ReadOnly = True
        Me.TextBox_SDRAM_Verify_NG2.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDRAM_Verify_NG2.TabIndex = 20
        Me.TextBox_SDRAM_Verify_NG2.Text = "0"
        Me.TextBox_SDRAM_Verify_NG2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_SDRAM_Verify_NG1
        '
        Me.TextBox_SDRAM_Verify_NG1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDRAM_Verify_NG1.Location = New System.Drawing.Point(81, 97)
        Me.TextBox_SDRAM_Verify_NG1.MaxLength = 9
        Me.TextBox_SDRAM_Verify_NG1.Name = "TextBox_SDRAM_Verify_NG1"
        Me.TextBox_SDRAM_Verify_NG1.ReadOnly = True
        Me.TextBox_SDRAM_Verify_NG1.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDRAM_Verify_NG1.TabIndex = 19
        Me.TextBox_SDRAM_Verify_NG1.Text = "0"
        Me.TextBox_SDRAM_Verify_NG1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_SDRAM_OK
        '
        Me.TextBox_SDRAM_OK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDRAM_OK.Location = New System.Drawing.Point(81, 72)
        Me.TextBox_SDRAM_OK.MaxLength = 9
        Me.TextBox_SDRAM_OK.Name = "TextBox_SDRAM_OK"
        Me.TextBox_SDRAM_OK.ReadOnly = True
        Me.TextBox_SDRAM_OK.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDRAM_OK.TabIndex = 18
        Me.TextBox_SDRAM_OK.Text = "0"
        Me.TextBox_SDRAM_OK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_SDRAM_Num
        '
        Me.TextBox_SDRAM_Num.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_SDRAM_Num.Location = New System.Drawing.Point(81, 47)
        Me.TextBox_SDRAM_Num.MaxLength = 9
        Me.TextBox_SDRAM_Num.Name = "TextBox_SDRAM_Num"
        Me.TextBox_SDRAM_Num.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_SDRAM_Num.TabIndex = 17
        Me.TextBox_SDRAM_Num.Text = "0"
        Me.TextBox_SDRAM_Num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Verify NG2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 12)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Verify NG1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "OK"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Num"
        '
        'Button_SDRAM_Counter_Clear
        '
        Me.Button_SDRAM_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_SDRAM_Counter_Clear.Location = New System.Drawing.Point(116, 18)
        Me.Button_SDRAM_Counter_Clear.Name = "Button_SDRAM_Counter_Clear"
        Me.Button_SDRAM_Counter_Clear.Size = New System.Drawing.Size(31, 23)
        Me.Button_SDRAM_Counter_Clear.TabIndex = 12
        Me.Button_SDRAM_Counter_Clear.Text = "C"
        Me.Button_SDRAM_Counter_Clear.UseVisualStyleBackColor = False
        '
        'Button_SDRAM_Start_Stop
        '
        Me.Button_SDRAM_Start_Stop.Location = New System.Drawing.Point(6, 18)
        Me.Button_SDRAM_Start_Stop.Name = "Button_SDRAM_Start_Stop"
        Me.Button_SDRAM_Start_Stop.Size = New System.Drawing.Size(104, 23)
        Me.Button_SDRAM_Start_Stop.TabIndex = 4
        Me.Button_SDRAM_Start_Stop.Text = "Start / Stop"
        Me.Button_SDRAM_Start_Stop.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TextBox_EEPROM_Verify_NG)
        Me.GroupBox3.Controls.Add(Me.TextBox_EEPROM_Read_NG)
        Me.GroupBox3.Controls.Add(Me.TextBox_EEPROM_Write_NG)
        Me.GroupBox3.Controls.Add(Me.TextBox_EEPROM_OK)
        Me.GroupBox3.Controls.Add(Me.TextBox_EEPROM_Num)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Button_EEPROM_Counter_Clear)
        Me.GroupBox3.Controls.Add(Me.Button_EEPROM_Start_Stop)
        Me.GroupBox3.Location = New System.Drawing.Point(173, 215)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(153, 219)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "EEPROM"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 12)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Verify NG"
        '
        'TextBox_EEPROM_Verify_NG
        '
        Me.TextBox_EEPROM_Verify_NG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_EEPROM_Verify_NG.Location = New System.Drawing.Point(81, 147)
        Me.TextBox_EEPROM_Verify_NG.MaxLength = 9
        Me.TextBox_EEPROM_Verify_NG.Name = "TextBox_EEPROM_Verify_NG"
        Me.TextBox_EEPROM_Verify_NG.ReadOnly = True
        Me.TextBox_EEPROM_Verify_NG.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_EEPROM_Verify_NG.TabIndex = 21
        Me.TextBox_EEPROM_Verify_NG.Text = "0"
        Me.TextBox_EEPROM_Verify_NG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_EEPROM_Read_NG
        '
        Me.TextBox_EEPROM_Read_NG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_EEPROM_Read_NG.Location = New System.Drawing.Point(81, 122)
        Me.TextBox_EEPROM_Read_NG.MaxLength = 9
        Me.TextBox_EEPROM_Read_NG.Name = "TextBox_EEPROM_Read_NG"
        Me.TextBox_EEPROM_Read_NG.ReadOnly = True
        Me.TextBox_EEPROM_Read_NG.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_EEPROM_Read_NG.TabIndex = 20
        Me.TextBox_EEPROM_Read_NG.Text = "0"
        Me.TextBox_EEPROM_Read_NG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_EEPROM_Write_NG
        '
        Me.TextBox_EEPROM_Write_NG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_EEPROM_Write_NG.Location = New System.Drawing.Point(81, 97)
        Me.TextBox_EEPROM_Write_NG.MaxLength = 9
        Me.TextBox_EEPROM_Write_NG.Name = "TextBox_EEPROM_Write_NG"
        Me.TextBox_EEPROM_Write_NG.ReadOnly = True
        Me.TextBox_EEPROM_Write_NG.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_EEPROM_Write_NG.TabIndex = 19
        Me.TextBox_EEPROM_Write_NG.Text = "0"
        Me.TextBox_EEPROM_Write_NG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_EEPROM_OK
        '
        Me.TextBox_EEPROM_OK.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_EEPROM_OK.Location = New System.Drawing.Point(81, 72)
        Me.TextBox_EEPROM_OK.MaxLength = 9
        Me.TextBox_EEPROM_OK.Name = "TextBox_EEPROM_OK"
        Me.TextBox_EEPROM_OK.ReadOnly = True
        Me.TextBox_EEPROM_OK.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_EEPROM_OK.TabIndex = 18
        Me.TextBox_EEPROM_OK.Text = "0"
        Me.TextBox_EEPROM_OK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_EEPROM_Num
        '
        Me.TextBox_EEPROM_Num.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox_EEPROM_Num.Location = New System.Drawing.Point(81, 47)
        Me.TextBox_EEPROM_Num.MaxLength = 9
        Me.TextBox_EEPROM_Num.Name = "TextBox_EEPROM_Num"
        Me.TextBox_EEPROM_Num.Size = New System.Drawing.Size(66, 19)
        Me.TextBox_EEPROM_Num.TabIndex = 17
        Me.TextBox_EEPROM_Num.Text = "0"
        Me.TextBox_EEPROM_Num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 12)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Read NG"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Write NG"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 12)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "OK"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 12)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Num"
        '
        'Button_EEPROM_Counter_Clear
        '
        Me.Button_EEPROM_Counter_Clear.BackColor = System.Drawing.Color.LightCoral
        Me.Button_EEPROM_Counter_Clear.Location = New System.Drawing.Point(116, 18)
        Me.Button_EEPROM_Counter_Clear.Name = "Button_EEPROM_Counter_Clear"
        Me.Button_EEPROM_Counter_Clear.Size = New System.Drawing.Size(31, 23)
        Me.Button_EEPROM_Counter_Clear.TabIndex = 12
        Me.Button_EEPROM_Counter_Clear.Text = "C"
        Me.Button_EEPROM_Counter_Clear.UseVisualStyleBackColor = False
        '
        'Button_EEPROM_Start_Stop
        '
        Me.Button_EEPROM_Start_Stop.Location = New System.Drawing.Point(6, 18)
        Me.Button_EEPROM_Start_Stop.Name = "Button_EEPROM_Start_Stop"
        Me.Button_EEPROM_Start_Stop.Size = New System.Drawing.Size(104, 23)
        Me.Button_EEPROM_Start_Stop.TabIndex = 4
        Me.Button_EEPROM_Start_Stop.Text = "Start / Stop"
        Me.Button_EEPROM_Start_Stop.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(841, 473)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Setting"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label51)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 145)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(210, 63)
        Me.GroupBox12.TabIndex = 22
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Ethernet IP Address"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(12, 22)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(192, 32)
        Me.Label51.TabIndex = 23
        Me.Label51.Text = "Please set the IP address of your PC to 192.168.254.253."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_COM_Update)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(211, 113)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Virtual COM"
        '
        'Button_COM_Update
        '
        Me.Button_COM_Update.BackColor = System.Drawing.Color.Transparent
        Me.Button_COM_Update.Location = New System.Drawing.Point(84, 78)
        Me.Button_COM_Update.Name = "Button_COM_Update"
        Me.Button_COM_Update.Size = New System.Drawing.Size(114, 23)
        Me.Button_COM_Update.TabIndex = 26
        Me.Button_COM_Update.Text = "Update"
        Me.Button_COM_Update.UseVisualStyleBackColor = False
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(84, 52)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(114, 20)
        Me.ComboBox2.TabIndex = 25
        Me.ComboBox2.Text = "COM2"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(84, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(114, 20)
        Me.ComboBox1.TabIndex = 24
        Me.ComboBox1.Text = "COM1"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(6, 55)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(67, 12)
        Me.Label54.TabIndex = 20
        Me.Label54.Text = "USB Device"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 29)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(52, 12)
        Me.Label53.TabIndex = 19
        Me.Label53.Text = "RS-232C"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 496)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "RALSABEX-LPC Board Tester Ver1.01"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button_Write_Calendar As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_EEPROM_Read_NG As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_EEPROM_Write_NG As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_EEPROM_OK As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_EEPROM_Num As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button_EEPROM_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents Button_EEPROM_Start_Stop As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_SDRAM_Verify_NG2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SDRAM_Verify_NG1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SDRAM_OK As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SDRAM_Num As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button_SDRAM_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents Button_SDRAM_Start_Stop As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_EEPROM_Verify_NG As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_ETH_Non_Rsp As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_ETH_Verify_NG As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_ETH_OK As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_ETH_Num As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button_ETH_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents Button_ETH_Start_Stop As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_USBM_Verify_NG2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_USBM_Verify_NG1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_USBM_OK As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_USBM_Num As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button_USBM_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents Button_USBM_Start_Stop As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_RS232C_Non_Rsp As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RS232C_Verify_NG As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RS232C_OK As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RS232C_Num As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button_RS232C_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents Button_RS232C_Start_Stop As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_SDC_Verify_NG2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SDC_Verify_NG1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SDC_OK As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SDC_Num As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button_SDC_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents Button_SDC_Start_Stop As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_USBD_Non_Rsp As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_USBD_Verify_NG As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_USBD_OK As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_USBD_Num As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button_USBD_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents Button_USBD_Start_Stop As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Status_Battery As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Status_SW2_5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Status_SW2_4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Status_Temp As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Status_SW2_8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Status_SW2_7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Status_SW2_6 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_All_Start As System.Windows.Forms.Button
    Friend WithEvents Button_WDT_Reset As System.Windows.Forms.Button
    Friend WithEvents Button_All_Stop As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_RTC_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents TextBox_RTC_Verify_NG As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RTC_OK As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Button_RTC_Test_Data_Verify As System.Windows.Forms.Button
    Friend WithEvents Button_RTC_Test_Data_Write As System.Windows.Forms.Button
    Friend WithEvents TextBox_RTC_Write_Day As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RTC_Write_Month As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RTC_Write_Year As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox_SDC_Status As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_USBM_Status As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button_RTC_Calendar_Reference As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox_RTC_Read_Sec As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RTC_Read_Min As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RTC_Read_Hour As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox_RTC_Read_Day As System.Windows.Forms.TextBox

End Class
