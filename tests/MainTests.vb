' The console's jobs through the program's own Main form, against the stand-in load cell,
' which each test starts anew on a pseudo terminal linked as Port.
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' The link path is deleted first, so the wait in the constructor only sees the link made by
    ''' this test's own socat and not one left by an earlier test.
    ''' </summary>
    Private Const Port As String = "/dev/ttyUSB7"
    ''' <summary>
    ''' This is the socat process; its redirected standard error carries each command the load cell
    ''' took, one per line.
    ''' </summary>
    Private ReadOnly device As Process
    ''' <summary>
    ''' ErrorDataReceived fills this on another thread, so every read and write is done under
    ''' SyncLock taken.
    ''' </summary>
    Private ReadOnly taken As New List(Of String)
    ''' <summary>
    ''' Each entry is a message box's caption and text joined by ": ", in the order the boxes were
    ''' seen.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' This is the DialogResult given to every box; a step may change it to answer later boxes
    ''' differently.
    ''' </summary>
    Private answer As DialogResult = DialogResult.OK
    Private form As Main
    ''' <summary>
    ''' NextStep runs one action per stepper tick; WhileOpen always appends a click on btnStop as
    ''' the last one.
    ''' </summary>
    Private ReadOnly steps As New Queue(Of Action)
    ''' <summary>
    ''' This holds the exception from the first failing step; WhileOpen rethrows it after btnRun's
    ''' click has returned.
    ''' </summary>
    Private failure As Exception
    ''' <summary>
    ''' The Shared tick handlers reach the running test only through this, so Start must set it
    ''' before the timers tick.
    ''' </summary>
    Private Shared current As MainTests
    ''' <summary>
    ''' Both timers are Windows Forms timers, so they tick on the form's thread and only while
    ''' messages are pumped, by DoEvents, a modal box or btnRun_Click.
    ''' </summary>
    Private Shared WithEvents boxes As New Timer With {.Interval = 100}
    Private Shared WithEvents stepper As New Timer With {.Interval = 700}
    ''' <summary>
    ''' This times only the step now running; NextStep resets it to zero between steps, so the 5 s
    ''' check stays idle then.
    ''' </summary>
    Private Shared ReadOnly running As New Stopwatch

    Public Sub New()
        IO.File.Delete(Port)
        Dim loadCell As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LoadCell.exe")
        ' With raw and echo=0, bytes pass unchanged and are not echoed back. The load cell runs
        ' under mono with a raw load of 12.34, and UseShellExecute must be False for standard
        ' error to be redirected.
        device = New Process With {.StartInfo = New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Port & " EXEC:""mono " & loadCell & " 12.34""") With {.UseShellExecute = False, .RedirectStandardError = True}}
        AddHandler device.ErrorDataReceived, Sub(s, e)
                                                  SyncLock taken
                                                      If e.Data IsNot Nothing Then taken.Add(e.Data)
                                                  End SyncLock
                                              End Sub
        device.Start()
        device.BeginErrorReadLine()
        ' WaitFor returns after 3 s even if the link never appears; a missing link then shows up
        ' later as a failed open.
        WaitFor(Function() IO.File.Exists(Port))
        ' These settings are written before any test sets its own, so a test that changes one,
        ' such as rsParity, does so before Start.
        With QUAVELOR.My.Settings
            .ComPort = Port
            .rsSpeed = "9600"
            .rsDataBit = "8"
            .rsParity = "None"
            .rsStopBit = "1"
        End With
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Close()
        ' kill with no signal option sends SIGTERM to socat; the wait is bounded at 5 s so a stuck
        ' process cannot hang the test run.
        Process.Start("kill", device.Id.ToString).WaitForExit()
        device.WaitForExit(5000)
    End Sub

    ' Shows the form as the program does.
    Private Sub Start()
        ' current is set before boxes starts, because AnswerBoxes reads current on every tick.
        current = Me
        boxes.Start()
        form = New Main
        form.Show()
        Application.DoEvents()
    End Sub

    ' Answers each open message box with answer, keeping its caption and text in messages, and
    ' closes the port once a step has run for 5 s, so that a wait that never ends fails its test.
    Private Shared Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles boxes.Tick
        ' OpenForms is copied with ToList because closing a box while iterating would change the
        ' collection.
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList
            If box.GetType.Name = "MessageBoxForm" AndAlso box.Visible Then
                ' The box's text lives in a private field, msgbox_text, so it is read by
                ' reflection.
                current.messages.Add(box.Text & ": " & CStr(box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                ' Setting DialogResult on a modal form closes it, and MessageBox.Show returns that
                ' value to the form.
                box.DialogResult = current.answer
            End If
        Next
        If running.ElapsedMilliseconds > 5000 Then current.form.btnStop.PerformClick()
    End Sub

    ' Runs the next step of WhileOpen; a failing one ends the steps and closes the port.
    Private Shared Sub NextStep(ByVal sender As Object, ByVal e As EventArgs) Handles stepper.Tick
        ' The timer is stopped first so that a step which pumps messages cannot be re-entered by
        ' another tick.
        stepper.Stop()
        With current
            running.Restart()
            Try
                .steps.Dequeue()()
            Catch ex As Exception
                .failure = ex
                ' Clearing the queue drops the queued btnStop click, so this handler clicks
                ' btnStop itself to end btnRun_Click.
                .steps.Clear()
                .form.btnStop.PerformClick()
            End Try
            running.Reset()
            ' After the last step, btnStop's click, the queue is empty and the stepper stays off.
            If .steps.Count > 0 Then stepper.Start()
        End With
    End Sub

    ' Clicks 開啟通訊埠, runs the steps 700 ms apart while btnRun_Click reads, then clicks 關閉通訊埠.
    ' A step's failure is thrown once the click has returned.
    Private Sub WhileOpen(ByVal ParamArray stepsWhileOpen As Action())
        For Each stepWhileOpen As Action In stepsWhileOpen
            steps.Enqueue(stepWhileOpen)
        Next
        steps.Enqueue(Sub() form.btnStop.PerformClick())
        stepper.Start()
        ' PerformClick does not return until btnRun_Click does, so the queued steps run inside it,
        ' on stepper ticks.
        form.btnRun.PerformClick()
        stepper.Stop()
        ' The step's exception, often a failed assertion, becomes the test's own failure.
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>
    ''' Messages are pumped every 10 ms so timers and the form keep working. It returns silently
    ''' once ms pass, so WaitFor(Function() False, 300) is just a 300 ms pause.
    ''' </summary>
    Private Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 3000)
        Dim clock As Stopwatch = Stopwatch.StartNew
        Do Until condition() OrElse clock.ElapsedMilliseconds > ms
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' For example, two commands give "$unit?|$point?", and no commands give "".
    ''' </summary>
    Private Function Received() As String
        SyncLock taken
            Return String.Join("|", taken)
        End SyncLock
    End Function

    Private Sub Raise(ByVal control As Control, ByVal name As String, ByVal e As EventArgs)
        ' This looks up the protected On* method on Control; Invoke dispatches to any override, so
        ' the event fires as if the user had acted.
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    <Fact>
    Public Sub StartShowsVersionPositionPortsAndSavedSettings()
        ' These are set before Start because the form reads them when it loads.
        QUAVELOR.My.Settings.FormX = 40
        QUAVELOR.My.Settings.FormY = 30
        QUAVELOR.My.Settings.rsParity = "Even"
        Start()
        Assert.Equal("MELVEFEN-RS 荷重元 v" & GetType(Main).Assembly.GetName.Version.ToString, form.Text)
        Assert.Equal(New Drawing.Point(40, 30), form.Location)
        Assert.Contains(Port, form.cboCom.Items.Cast(Of String))
        Assert.Equal({Port, "9600", "8", "Even", "1"}, {form.cboCom.Text, form.cboSpeed.Text, form.cboDataBit.Text, form.cboParity.Text, form.cboStopBit.Text})
    End Sub

    <Fact>
    Public Sub ClickOnPortBoxReadsThePortsAgain()
        Start()
        form.cboCom.Items.Clear()
        Raise(form.cboCom, "OnClick", EventArgs.Empty)
        Assert.Contains(Port, form.cboCom.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub OpenShowsTheLiveReadingAndLocksThePort()
        Start()
        Dim shown As String = Nothing, locked As Boolean = True
        ' The step runs 700 ms after the port opens, more than the load cell's 300 ms of quiet, so
        ' by then a reading of 12.34 has been shown.
        WhileOpen(Sub()
                      shown = form.lblRcv.Text
                      locked = Not form.boxPort.Enabled AndAlso Not form.btnRun.Enabled AndAlso form.btnStop.Enabled
                  End Sub)
        Assert.Equal("12.34", shown)
        Assert.True(locked)
    End Sub

    <Fact>
    Public Sub CloseEnablesOpenAndThePortBox()
        Start()
        WhileOpen()
        Assert.True(form.btnRun.Enabled AndAlso form.boxPort.Enabled AndAlso Not form.btnStop.Enabled)
        form.btnPV.PerformClick()
        ' Only this refusal is recorded, so opening and closing the port showed no box.
        Assert.Equal({"讀取現在值: 通訊埠尚未開啟 !!"}, messages)
    End Sub

    <Fact>
    Public Sub PresentValueShowsInDisplayAndReply()
        Start()
        WhileOpen(Sub()
                      ' lblRcv is cleared so the value checked must have been written after the
                      ' click.
                      form.lblRcv.Text = ""
                      form.btnPV.PerformClick()
                      Assert.EndsWith("12.34", form.lblRcv.Text)
                      Assert.EndsWith("12.34\r\n", form.txtRCV.Text)
                  End Sub)
        ' One command in all means opening the port sent nothing to the load cell.
        Assert.Equal("$pv?", Received)
    End Sub

    <Fact>
    Public Sub ZeroAnswersAndTheReadingFalls()
        Start()
        ' $zero sets zero to the load, so (12.34 - 12.34) * 1 gives 0.00 with point 2; the second
        ' step sees the next unprompted reading.
        WhileOpen(Sub() form.btnZero.PerformClick(), Sub() Assert.Equal("0.00", form.lblRcv.Text))
        Assert.EndsWith("OK\r\n", form.txtRCV.Text)
        Assert.Equal("$zero", Received)
    End Sub

    <Fact>
    Public Sub SpanSendsItsValueAndTheReadingChanges()
        Start()
        form.txtSPAN.Text = "2"
        ' With span 2 the reading becomes (12.34 - 0) * 2 = 24.68.
        WhileOpen(Sub() form.btnSPAN.PerformClick(), Sub() Assert.Equal("24.68", form.lblRcv.Text))
        Assert.EndsWith("OK\r\n", form.txtRCV.Text)
        Assert.Equal("$span=2", Received)
    End Sub

    <Fact>
    Public Sub ListShowsTheSettings()
        Start()
        WhileOpen(Sub() form.btnList.PerformClick())
        Assert.EndsWith("unit=kg,zero=0,span=1,sample=10,point=2\r\n", form.txtRCV.Text)
    End Sub

    <Fact>
    Public Sub ResetIsSentOnlyAfterYes()
        Start()
        answer = DialogResult.No
        ' The first box is answered No, so nothing is sent; both clicks show the same box, but
        ' only one $reset arrives.
        WhileOpen(Sub() form.btnRST.PerformClick(), Sub() answer = DialogResult.Yes, Sub() form.btnRST.PerformClick())
        Assert.EndsWith("OK\r\n", form.txtRCV.Text)
        Assert.Equal("$reset", Received)
        Assert.Equal({"出廠設定值: 恢復出廠設定值 !!", "出廠設定值: 恢復出廠設定值 !!"}, messages)
    End Sub

    <Fact>
    Public Sub SendTakesTypedOrChosenCommands()
        Start()
        WhileOpen(Sub()
                      form.cboCMD.Text = "$unit?"
                      form.btnSend.PerformClick()
                      Assert.EndsWith("kg\r\n", form.txtRCV.Text)
                  End Sub,
                  Sub()
                      form.cboCMD.SelectedItem = "$point?"
                      form.btnSend.PerformClick()
                      Assert.EndsWith("2\r\n", form.txtRCV.Text)
                  End Sub)
        Assert.Equal("$unit?|$point?", Received)
    End Sub

    <Fact>
    Public Sub ClearButtonsEmptyCommandAndReply()
        Start()
        form.cboCMD.Text = "$pv?"
        form.txtRCV.Text = "12.34\r\n"
        form.btnCMDClear.PerformClick()
        form.btnRCVClear.PerformClick()
        ' Concatenating the two texts checks that both are empty at once.
        Assert.Equal("", form.cboCMD.Text & form.txtRCV.Text)
    End Sub

    <Fact>
    Public Sub HelpListsTheCommands()
        Start()
        form.btnHelp.PerformClick()
        ' Single also fails if Help showed no box or more than one.
        Assert.StartsWith("命令說明: 端子台【SET】與【0V】短接", messages.Single)
        Assert.Contains("$reset\r\n...恢復出廠值", messages.Single)
    End Sub

    <Fact>
    Public Sub CloseSavesPositionAndPortAndLoadRestoresThem()
        Start()
        form.Location = New Drawing.Point(60, 50)
        form.cboStopBit.Text = "2"
        form.Close()
        ' Reload drops the in-memory values, so the second Start reads only what Close saved.
        QUAVELOR.My.Settings.Reload()
        Start()
        Assert.Equal(New Drawing.Point(60, 50), form.Location)
        Assert.Equal({Port, "2"}, {form.cboCom.Text, form.cboStopBit.Text})
    End Sub

    <Fact>
    Public Sub CommandsAreRefusedWhileThePortIsClosed()
        Start()
        form.txtSPAN.Text = "2"
        form.cboCMD.Text = "$pv?"
        For Each button As Button In {form.btnPV, form.btnZero, form.btnSPAN, form.btnList, form.btnRST, form.btnSend}
            button.PerformClick()
        Next
        Assert.Equal({"讀取現在值", "零點校正", "砝碼校正", "讀取設定值", "出廠設定值", "傳送"}.Select(Function(c) c & ": 通訊埠尚未開啟 !!"), messages)
        ' The pause gives any stray command time to reach standard error before Received is
        ' checked.
        WaitFor(Function() False, 300)
        Assert.Equal("", Received)
    End Sub

    <Fact>
    Public Sub ComboBoxesTakeNoKeysAndTheWindowStaysSmall()
        Start()
        For Each box As ComboBox In {form.cboCom, form.cboSpeed, form.cboDataBit, form.cboParity, form.cboStopBit}
            Dim key As New KeyPressEventArgs("7"c)
            Raise(box, "OnKeyPress", key)
            ' A KeyChar of ChrW(0) means the handler swallowed the key.
            Assert.Equal(ChrW(0), key.KeyChar)
        Next
        form.Size = New Drawing.Size(900, 900)
        Assert.Equal(New Drawing.Size(646, 689), form.Size)
    End Sub

    <Fact>
    Public Sub AbsentPortAndEmptyFieldsAreRefused()
        Start()
        form.cboCom.Text = "/dev/ttyUSB99"
        form.btnRun.PerformClick()
        form.btnSPAN.PerformClick()
        form.btnSend.PerformClick()
        Assert.Equal({"開啟通訊埠: 沒有發現 /dev/ttyUSB99 通訊埠 !!", "砝碼校正: 沒有資料 !!", "傳送: 沒有資料 !!"}, messages)
        Assert.True(form.btnRun.Enabled)
    End Sub

    <Fact>
    Public Sub SpanBoxTakesDigitsOnePointAndALeadingMinus()
        Start()
        ' Tracing "-1.-a5.2": "-" is kept as the leading minus, then "1" and "."; the second "-"
        ' and "a" are refused; "5" is kept, the second "." is refused, and "2" is kept, giving
        ' "-1.52".
        For Each key As Char In "-1.-a5.2"
            Dim e As New KeyPressEventArgs(key)
            Raise(form.txtSPAN, "OnKeyPress", e)
            If Not e.Handled Then form.txtSPAN.Text &= key
        Next
        Assert.Equal("-1.52", form.txtSPAN.Text)
    End Sub

    <Fact>
    Public Sub SendStrEndsOnAQuietDelayOrAtItsTimeOut()
        Start()
        Dim quiet, timedOut As Long
        Dim reply As String = Nothing
        WhileOpen(Sub()
                      Dim clock As Stopwatch = Stopwatch.StartNew
                      ' The first call must return "kg" and CRLF within 100 to 400 ms. The second
                      ' must take 1000 to 1500 ms, even though the load cell sends a reading after
                      ' every 300 ms of quiet.
                      reply = form.SendStr("$unit?" & vbCrLf, 5000, 100)
                      quiet = clock.ElapsedMilliseconds
                      clock.Restart()
                      form.SendStr("$unit?" & vbCrLf, 300, 1000)
                      timedOut = clock.ElapsedMilliseconds
                  End Sub)
        Assert.Equal("kg" & vbCrLf, reply)
        Assert.InRange(quiet, 100, 400)
        Assert.InRange(timedOut, 1000, 1500)
    End Sub

    <Fact>
    Public Sub ParityAndStopBitsReachThePort()
        QUAVELOR.My.Settings.rsParity = "Odd"
        QUAVELOR.My.Settings.rsStopBit = "2"
        Start()
        Dim port As IO.Ports.SerialPort = Nothing
        ' rs232 is a non-public property, read by reflection while the port is open; its Parity
        ' and StopBits are checked after the click returns.
        WhileOpen(Sub() port = CType(GetType(Main).GetProperty("rs232", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), IO.Ports.SerialPort))
        Assert.Equal(IO.Ports.Parity.Odd, port.Parity)
        Assert.Equal(IO.Ports.StopBits.Two, port.StopBits)
    End Sub
End Class
