' Drives a serial-port tool form that talks to a device through text commands starting with $ and
' ending in CR LF. Port settings are restored from application settings at load and saved at
' close. The rs232 field is shared by every handler: setRS232 builds it from the combo boxes,
' btnRun_Click opens it and then polls it through SP_Receiving until it is closed, and closeRS232
' closes it. The command buttons go through SendStr, which writes one line and gathers the reply
' within a timeout. Both loops pump messages with Application.DoEvents, so other handlers run
' nested inside them.
Imports System.IO.Ports
Imports System.Management
Imports System.Runtime.InteropServices

Public Class Main
    ''' <summary>
    ''' Stays Nothing until setRS232 first runs; every command handler checks it for Nothing and for
    ''' an open port before using it.
    ''' </summary>
    Private WithEvents rs232 As SerialPort

    ''' <summary>
    ''' Writes Buffer and then collects the reply. After each read it sleeps Delay ms and stops if
    ''' no more bytes came in during that pause; it also stops once TimeOut ms have passed since the
    ''' start. With TimeOut 500 and Delay 100, a reply sent in one burst ends the call about 100 ms
    ''' after its first bytes, and silence returns an empty string after about 500 ms. On an error
    ''' it shows a message box and returns whatever was read so far.
    ''' </summary>
    Public Function SendStr(ByVal Buffer As String, ByVal TimeOut As Integer, ByVal Delay As Integer) As String
        Dim sResult As String = ""
        Dim nStartTime As Long = Environment.TickCount

        Try
            ' When the Run loop is active, it sits suspended beneath this call, because the button
            ' click runs inside its DoEvents. SP_Receiving therefore does not compete for the
            ' reply, and discarding first drops polled data that was not yet read.
            rs232.DiscardInBuffer()
            rs232.Write(Buffer)

            Do
                If rs232.BytesToRead > 0 Then
                    sResult += rs232.ReadExisting
                    Threading.Thread.Sleep(Delay)
                    If rs232.BytesToRead = 0 Then
                        Exit Do
                    End If
                End If
                Application.DoEvents()
                ' The timeout is checked even after data has arrived, so a device that keeps
                ' sending without a pause of Delay ms is cut off at TimeOut.
                If Environment.TickCount - nStartTime > TimeOut Then
                    Exit Do
                End If

            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, "通訊異常", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return sResult
    End Function

    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '限制最大化尺寸
        If Me.Width > 646 Then Me.Width = 646
        If Me.Height > 689 Then Me.Height = 689
    End Sub

    ''' <summary>
    ''' A minimized window reports a position far off screen, so the last normal position is kept in
    ''' that case.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '視窗關閉時把視窗設定值定住
        If Me.WindowState <> FormWindowState.Minimized Then
            My.Settings.FormX = Me.Location.X
            My.Settings.FormY = Me.Location.Y
        End If

        My.Settings.ComPort = cboCom.Text
        My.Settings.rsSpeed = cboSpeed.Text
        My.Settings.rsDataBit = cboDataBit.Text
        My.Settings.rsParity = cboParity.Text
        My.Settings.rsStopBit = cboStopBit.Text

        My.Settings.Save()

        ' Closing the port here also ends the Run loop, if it is active, because that loop only
        ' continues while the port is open.
        closeRS232()
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "MELVEFEN-RS 荷重元 " & String.Format("v{0}", My.Application.Info.Version)
        '載入視窗設定
        Me.Left = My.Settings.FormX
        Me.Top = My.Settings.FormY

        '抓使用中通訊埠號
        For Each sCom As String In System.IO.Ports.SerialPort.GetPortNames
            '加入清單
            cboCom.Items.Add(sCom)
        Next
        '排列清單
        cboCom.Sorted = True

        ' If the saved port is no longer present, its name still shows here, and btnRun_Click
        ' rejects it through FindStringExact.
        cboCom.Text = My.Settings.ComPort
        cboSpeed.Text = My.Settings.rsSpeed
        cboDataBit.Text = My.Settings.rsDataBit
        cboParity.Text = My.Settings.rsParity
        cboStopBit.Text = My.Settings.rsStopBit

        ' rs232 is still Nothing at this point, so the settings box and Run start enabled and Stop
        ' starts disabled.
        stopStatus()
        btnRun.Focus()
    End Sub

    ''' <summary>
    ''' Builds a new SerialPort from the combo boxes but does not open it. Port, speed and data bits
    ''' come from SelectedItem, so a box with no selection throws here and btnRun_Click reports it.
    ''' Parity and stop bits come from the box text; text outside the listed cases leaves the enum
    ''' at its zero value. For example, 9600, 8, Even and 1 give 9600 baud, 8 data bits, even parity
    ''' and one stop bit.
    ''' </summary>
    Private Sub setRS232()
        Dim iSpeed As Integer = CInt(cboSpeed.SelectedItem.ToString)
        Dim iDataBit As Integer = CInt(cboDataBit.SelectedItem.ToString)
        Dim eParity As Parity

        '目前只有取N、E都可，所以要特別處理一下變數
        Select Case cboParity.Text
            Case "None"
                eParity = Parity.None
            Case "Even"
                eParity = Parity.Even
            Case "Odd"
                eParity = Parity.Odd
        End Select

        Dim eStopBit As StopBits
        Select Case cboStopBit.Text
            Case "0"
                eStopBit = StopBits.None
            Case "1"
                eStopBit = StopBits.One
            Case "2"
                eStopBit = StopBits.Two
        End Select

        rs232 = New SerialPort(cboCom.SelectedItem.ToString, iSpeed, eParity, iDataBit, eStopBit)
    End Sub

    ''' <summary>
    ''' Stays inside this handler for as long as the port is open. Stop, the command buttons and
    ''' FormClosing all run nested in the DoEvents call below. Once one of them closes the port, the
    ''' Loop While test fails and closeRS232 runs again, which only refreshes the buttons.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Try
            If cboCom.FindStringExact(cboCom.Text) < 0 Then
                MessageBox.Show("沒有發現 " & cboCom.Text & " 通訊埠 !!", "開啟通訊埠", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            setRS232()
            If Not rs232.IsOpen Then
                rs232.Open()
                ' Drops anything that arrived before polling began, so the first reading shown is
                ' a fresh one.
                rs232.DiscardInBuffer()
            End If
            runStatus()

            '使用迴圈接收Rs-232訊息
            '沒結束程式或Rs-232連線前，都會在背景下作業
            Do
                System.Windows.Forms.Application.DoEvents()

                '判斷Rs-232是否有收到訊息
                SP_Receiving()

                '間隔0~1ms再重新判斷是否再收到訊息
                System.Threading.Thread.Sleep(1)

            Loop While rs232.IsOpen
            closeRS232()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "開啟通訊埠", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        closeRS232()
    End Sub

    ''' <summary>
    ''' Closes the port only if it is open, but always refreshes the buttons. The rs232 object is
    ''' kept, so later checks see a closed port rather than Nothing.
    ''' </summary>
    Private Sub closeRS232()
        Try
            If (rs232 IsNot Nothing) AndAlso rs232.IsOpen Then
                rs232.Dispose()
                rs232.Close()
            End If
            stopStatus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "關閉通訊埠", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Called roughly every millisecond by the Run loop. When bytes are waiting, it reads in chunks
    ''' with 5 ms pauses until the text ends in CR LF or grows past 10 characters, then shows it
    ''' without line ends. "12.34" followed by CR LF stops on the line end and shows 12.34. Eleven
    ''' characters without a line end stop on length and are shown as they are. A read error closes
    ''' the port, which also ends the Run loop.
    ''' </summary>
    Private Sub SP_Receiving()
        Dim sReceivedData As String = Nothing

        Try
            If Not rs232.IsOpen Then Exit Sub
            If rs232.BytesToRead > 0 Then
                '接收位於SerialPort緩衝區資料
                Do
                    ' If nothing new arrived since the previous pass, the array is empty and the
                    ' loop just waits another 5 ms. ASCII decoding turns any byte above 127 into a
                    ' question mark.
                    Dim bytes As Integer = rs232.BytesToRead
                    Dim buffer As Byte() = New Byte(bytes - 1) {}
                    rs232.Read(buffer, 0, bytes)
                    '將ASCIIEncoding字組轉換成字串型態
                    sReceivedData += System.Text.Encoding.ASCII.GetString(buffer)
                    System.Windows.Forms.Application.DoEvents()
                    TimeDelay(5)
                Loop Until Microsoft.VisualBasic.Right(sReceivedData, 2) = vbCrLf Or sReceivedData.Length > 10
                ' Trim removes any CR and LF characters at either end, not only one final pair.
                lblRcv.Text = sReceivedData.Trim(vbCrLf.ToCharArray)
                If lblRcv.Text = "" Or sReceivedData.Length > 10 Then Exit Sub
                If IsNumeric(lblRcv.Text) Then
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "串口接收資料", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            closeRS232()
        End Try
    End Sub

    ''' <summary>
    ''' Locks the settings while the port is in use and leaves only Stop enabled of the two run
    ''' buttons.
    ''' </summary>
    Private Sub runStatus()
        boxPort.Enabled = False
        btnRun.Enabled = False
        btnStop.Enabled = True

        btnStop.Focus()
    End Sub

    ''' <summary>
    ''' The settings box is unlocked only when no port is open. If a close attempt failed, Run is
    ''' enabled again but the settings stay locked.
    ''' </summary>
    Private Sub stopStatus()
        If (rs232 Is Nothing) OrElse rs232.IsOpen = False Then
            boxPort.Enabled = True
        Else
            boxPort.Enabled = False
        End If

        btnRun.Enabled = True
        btnStop.Enabled = False

        btnRun.Focus()
    End Sub

    ''' <summary>
    ''' Waits at least DT milliseconds while still pumping messages, unlike the Thread.Sleep in
    ''' SendStr. TickCount advances in steps of roughly 10 to 16 ms, so TimeDelay(5) usually lasts
    ''' until the next step.
    ''' </summary>
    Private Sub TimeDelay(ByVal DT As Integer)
        Dim StartTime As Integer = Environment.TickCount
        Do
            If Environment.TickCount - StartTime >= DT Then Exit Do
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' Rebuilds the port list on each click, so adapters plugged in after start-up appear. Sorted
    ''' was set in Main_Load and still applies to the new items.
    ''' </summary>
    Private Sub cboCom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCom.Click
        cboCom.Items.Clear()
        '抓使用中通訊埠號
        For Each sCom As String In System.IO.Ports.SerialPort.GetPortNames
            '加入清單
            cboCom.Items.Add(sCom)
        Next
    End Sub

    Private Sub cboCom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCom.KeyPress
        '不可輸入，只能選擇
        e.KeyChar = ""
    End Sub

    Private Sub cboSpeed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSpeed.KeyPress
        '不可輸入，只能選擇
        e.KeyChar = ""
    End Sub

    Private Sub cboDataBit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDataBit.KeyPress
        '不可輸入，只能選擇
        e.KeyChar = ""
    End Sub

    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        '不可輸入，只能選擇
        e.KeyChar = ""
    End Sub

    Private Sub cboStopBit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBit.KeyPress
        '不可輸入，只能選擇
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Shows friendly device names for the current serial ports by matching each port name against
    ''' the Name of every Plug and Play entity returned by WMI. The query runs again for each port,
    ''' so names are collected in port order and shown together. If no device matches, the message
    ''' box is empty.
    ''' </summary>
    Private Sub btnGetCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCom.Click
        Try
            Using objSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_PnPEntity ")
                Dim sBuf As String = Nothing

                'objItem.Name='通訊埠 (Com1)'
                'objItem.ConfigManagerErrorCode=0
                'objItem.Description='通訊埠'
                'objItem.Caption='通訊埠 (Com1)'
                'objItem.PNPDeviceID='ACPI\PNP0501\3&267A616A&1'

                For Each sCom As String In System.IO.Ports.SerialPort.GetPortNames
                    '加入清單
                    Using objItems As ManagementObjectCollection = objSearcher.Get()
                        For Each objItem As ManagementObject In objItems
                            ' The closing parenthesis keeps COM1 from matching a name containing
                            ' (COM10). The index must be above 0, so a name that starts with the
                            ' parenthesis is not listed. A device without a name reads as "" and is
                            ' not listed.
                            If Convert.ToString(objItem("Name")).IndexOf("(" & sCom & ")") > 0 Then
                                sBuf += CStr(objItem("Name")) & vbCrLf
                            End If
                        Next
                    End Using
                Next
                MessageBox.Show(sBuf, "通訊埠", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "通訊埠", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the span command with the typed value: 1000 sends "$span=1000" plus CR LF. The command
    ''' is also placed in cboCMD so btnSend can resend it. lblRcv is cleared, and the raw reply goes
    ''' to txtRCV.
    ''' </summary>
    Private Sub btnSPAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSPAN.Click
        If txtSPAN.Text = "" Then
            MessageBox.Show("沒有資料 !!", "砝碼校正", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If (rs232 Is Nothing) OrElse rs232.IsOpen = False Then
            MessageBox.Show("通訊埠尚未開啟 !!", "砝碼校正", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            If rs232.IsOpen = False Then
                rs232.Open()
            End If
            cboCMD.Text = "$span=" & txtSPAN.Text
            Dim sBuf As String
            sBuf = SendStr("$span=" & txtSPAN.Text & vbCrLf, 500, 100)
            lblRcv.Text = ""
            ' The Char array converts to the string CR LF, so each CR LF pair in the reply shows
            ' as the four visible characters \r\n. A multi-line reply thus stays on one line; a
            ' lone CR or LF is left as it is.
            txtRCV.Text = sBuf.Replace(vbCrLf.ToCharArray, "\r\n")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "砝碼校正", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Allows digits, a single decimal point, Backspace, and a minus sign only while the box is
    ''' empty. Values such as -12.5 or 1000 are what btnSPAN_Click sends.
    ''' </summary>
    Private Sub txtSPAN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSPAN.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or e.KeyChar = vbBack Then
            If e.KeyChar = "." And InStr(CType(sender, TextBox).Text, ".") > 0 Then e.Handled = True : Exit Sub '不許重複輸入小數點。
            e.Handled = False '接受數字與退格，使用"."作為小數分隔符。
        ElseIf e.KeyChar = "-" And CType(sender, TextBox).Text = "" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as btnSPAN_Click with the fixed zero command: it fills cboCMD, sends
    ''' with a 500 ms timeout and 100 ms settle delay, clears lblRcv and shows the raw reply.
    ''' </summary>
    Private Sub btnZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZero.Click
        If (rs232 Is Nothing) OrElse rs232.IsOpen = False Then
            MessageBox.Show("通訊埠尚未開啟 !!", "零點校正", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            If rs232.IsOpen = False Then
                rs232.Open()
            End If
            cboCMD.Text = "$zero"
            Dim sBuf As String
            sBuf = SendStr("$zero" & vbCrLf, 500, 100)
            lblRcv.Text = ""
            txtRCV.Text = sBuf.Replace(vbCrLf.ToCharArray, "\r\n")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "零點校正", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other command buttons, this one also shows the trimmed reply in lblRcv, where
    ''' SP_Receiving puts polled readings.
    ''' </summary>
    Private Sub btnPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPV.Click
        If (rs232 Is Nothing) OrElse rs232.IsOpen = False Then
            MessageBox.Show("通訊埠尚未開啟 !!", "讀取現在值", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            If rs232.IsOpen = False Then
                rs232.Open()
            End If
            cboCMD.Text = "$pv?"
            Dim sBuf As String
            sBuf = SendStr("$pv?" & vbCrLf, 500, 100)
            lblRcv.Text = sBuf.Trim(vbCrLf.ToCharArray)
            txtRCV.Text = sBuf.Replace(vbCrLf.ToCharArray, "\r\n")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "讀取現在值", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the whole reply in txtRCV only, since it may span several lines.
    ''' </summary>
    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        If (rs232 Is Nothing) OrElse rs232.IsOpen = False Then
            MessageBox.Show("通訊埠尚未開啟 !!", "讀取設定值", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            If rs232.IsOpen = False Then
                rs232.Open()
            End If
            cboCMD.Text = "$list?"
            Dim sBuf As String
            sBuf = SendStr("$list?" & vbCrLf, 500, 100)
            lblRcv.Text = ""
            txtRCV.Text = sBuf.Replace(vbCrLf.ToCharArray, "\r\n")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "讀取設定值", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation first; choosing No sends nothing and leaves cboCMD unchanged.
    ''' </summary>
    Private Sub btnRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRST.Click
        If (rs232 Is Nothing) OrElse rs232.IsOpen = False Then
            MessageBox.Show("通訊埠尚未開啟 !!", "出廠設定值", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Try
            If rs232.IsOpen = False Then
                rs232.Open()
            End If
            If MsgBox("恢復出廠設定值 !!", vbYesNo + vbQuestion, "出廠設定值") = vbYes Then
                cboCMD.Text = "$reset"
                Dim sBuf As String
                sBuf = SendStr("$reset" & vbCrLf, 500, 100)
                lblRcv.Text = ""
                txtRCV.Text = sBuf.Replace(vbCrLf.ToCharArray, "\r\n")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "出廠設定值", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the full command set. Only $pv?, $zero, $span=, $list? and $reset have their own
    ''' buttons; the rest can be typed into cboCMD and sent with btnSend.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        MessageBox.Show("端子台【SET】與【0V】短接" & vbCrLf & vbCrLf & _
            "$pv?\r\n...讀取目前磅秤值" & vbCrLf & _
            "$unit=\r\n...設定單位 (最大10個字元)" & vbCrLf & _
            "$unit?\r\n...讀取單位" & vbCrLf & _
            "$zero\r\n...Zero設定" & vbCrLf & _
            "$zero?\r\n...讀取Zero設定" & vbCrLf & _
            "$span=\r\n...設定Span" & vbCrLf & _
            "$span?\r\n...讀取Span" & vbCrLf & _
            "$sample=\r\n...設定平均取樣次數" & vbCrLf & _
            "$sample?\r\n...讀取平均取樣次數" & vbCrLf & _
            "$point=\r\n...設定小數點位置 (最大小數點3位)" & vbCrLf & _
            "$point?\r\n...讀取小數點位置" & vbCrLf & _
            "$list?\r\n...讀取設定值" & vbCrLf & _
            "$reset\r\n...恢復出廠值" & vbCrLf & _
            "", "命令說明", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Appends CR LF to whatever is in cboCMD, so commands from the help list are typed without the
    ''' \r\n shown there. lblRcv is left unchanged.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If cboCMD.Text = "" Then
            MessageBox.Show("沒有資料 !!", "傳送", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If (rs232 Is Nothing) OrElse rs232.IsOpen = False Then
            MessageBox.Show("通訊埠尚未開啟 !!", "傳送", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            If rs232.IsOpen = False Then
                rs232.Open()
            End If
            Dim sBuf As String
            sBuf = SendStr(cboCMD.Text & vbCrLf, 500, 100)
            txtRCV.Text = sBuf.Replace(vbCrLf.ToCharArray, "\r\n")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "傳送", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCMDClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCMDClear.Click
        cboCMD.Text = ""
    End Sub

    Private Sub btnRCVClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRCVClear.Click
        txtRCV.Text = ""
    End Sub
End Class
