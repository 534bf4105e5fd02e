' Declares part of a Windows Forms window: its buttons, text boxes, combo boxes, labels and group
' boxes, plus the state for three communication channels (a serial COM link, a USB link and a UDP
' link). A worker thread object is built for each channel when the form is constructed, but
' building a Thread does not run it; each runs only after Start is called. Command and response
' strings, data lengths, timeouts and per-test counters are all Shared, so the UI thread and every
' worker thread read and write one copy. Dispose releases the designer container before the base
' form.
Imports System
Imports System.Net.Sockets

Imports System.ComponentModel
Imports System.Text.UTF8Encoding
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the components container
        ' throws.
        Try
            ' Components are disposed only on the explicit Dispose path (disposing True), not
            ' during finalization, and the Nothing check covers a form whose designer created no
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox_RTC_Read_Month As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RTC_Read_Year As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox_RTC_Write_Sec As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RTC_Write_Min As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RTC_Write_Hour As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MsgLine As System.Windows.Forms.TextBox
    Friend WithEvents Button_Read_Dipsw As System.Windows.Forms.Button
    Friend WithEvents Button_Read_Temp As System.Windows.Forms.Button
    Friend WithEvents Button_Read_Battery As System.Windows.Forms.Button
    Friend WithEvents Button_Read_Calendar As System.Windows.Forms.Button
    Friend WithEvents Button_All_Counter_Clear As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Quit As System.Windows.Forms.Button
    Friend WithEvents Button_COM_Update As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button_Test_GPIO As System.Windows.Forms.Button
    Friend WithEvents Button_Set_Counter As System.Windows.Forms.Button

    ''' <summary>
    ''' These are the standard ASCII control codes STX, ETX, EOT, ACK and NAK, used to frame and
    ''' acknowledge messages.
    ''' </summary>
    Private Const STX As Byte = &H2 ' Start of Text
    Private Const ETX As Byte = &H3 ' End of Text
    Private Const EOT As Byte = &H4 ' EOT command
    Private Const ACK As Byte = &H6 ' Acknoledged
    Private Const NAK As Byte = &H15 ' Non-Acknowledged

    ''' <summary>
    ''' These field initializers run before the constructor body, so all three Thread objects exist
    ''' as soon as the form does. A Thread can be started only once, so restarting a channel needs a
    ''' new Thread object.
    ''' </summary>
    Private comThread As New Threading.Thread(AddressOf Com_Thread)
    Private usbThread As New Threading.Thread(AddressOf Usb_Thread)
    Private udpThread As New Threading.Thread(AddressOf Udp_Thread)

    ''' <summary>
    ''' Shared means one value per process, not one per form instance.
    ''' </summary>
    Private Shared blnTestSt As Boolean

    Private Shared intCoverFuncOpCt As Integer
    Private Shared intCoverFuncCt As Integer

    Private Shared strCmd As String
    Private Shared strRsp As String
    Private Shared intCmdSt As Integer
    Private Shared sndDataLen As Integer
    Private Shared rcvDataLen As Integer
    Private Shared intTimeOut As Integer
    Private Shared intTimeCount As Integer
    Private Shared strComPort_com As String

    ''' <summary>
    ''' The USB group repeats the length, timeout and time-count layout of the COM group above, with
    ''' its own port string.
    ''' </summary>
    Private Shared sndUsbDataLen As Integer
    Private Shared rcvUsbDataLen As Integer
    Private Shared intUsbTimeOut As Integer
    Private Shared intUsbTimeCount As Integer
    Private Shared strComPort_usb As String

    ''' <summary>
    ''' The UDP group has the same length and timeout fields as the COM and USB groups, but holds a
    ''' UDPState instead of a port string.
    ''' </summary>
    Private Shared sndUdpDataLen As Integer
    Private Shared rcvUdpDataLen As Integer
    Private Shared intUdpTimeOut As Integer
    Private Shared intUdpTimeCount As Integer
    Private Shared udp_State As UDPState

    '---  Test Control Valiable  ---
    Private Shared intTest_timer As Integer

    'Ethernet Test
    Private Shared blnTest0F As Boolean
    ''' <summary>
    ''' These counters follow one naming pattern that repeats for the USB and RS-232C groups below.
    ''' Their counts are raised through IncrementCounter, which stops them at 999999999.
    ''' </summary>
    Private Shared intTest0F_step As Integer
    Private Shared intTest0F_num As Integer
    Private Shared intTest0F_ct As Integer
    Private Shared intTest0F_ok As Integer
    Private Shared intTest0F_verify As Integer
    Private Shared intTest0F_non_rsp As Integer
    Private Shared intTest0F_retry As Integer
    ''' <summary>
    ''' Only the Ethernet group has a send-retry counter. The USB and RS-232C groups end at their
    ''' retry counter.
    ''' </summary>
    Private Shared intTest0F_snd_retry As Integer

    'USB Test
    Private Shared blnTest11 As Boolean
    Private Shared intTest11_step As Integer
    Private Shared intTest11_num As Integer
    Private Shared intTest11_ct As Integer
    Private Shared intTest11_ok As Integer
    Private Shared intTest11_verify As Integer
    Private Shared intTest11_non_rsp As Integer
    Private Shared intTest11_retry As Integer

    'RS-232C Test
    Private Shared blnTest13 As Boolean
    Private Shared intTest13_step As Integer
    Private Shared intTest13_num As Integer
    Private Shared intTest13_ct As Integer
    Private Shared intTest13_ok As Integer
    Private Shared intTest13_verify As Integer
    Private Shared intTest13_non_rsp As Integer
    Private Shared intTest13_retry As Integer

    ''' <summary>
    ''' The constructor only builds the designer controls and starts none of the worker threads.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
