' Stand-in for the MELVEFEN-RS load cell, which these machines do not have. socat joins its standard
' input and output to a pseudo terminal that the program opens as its serial port. It takes commands
' that end in CRLF, answers each in a line that ends in CRLF, writes each command it took to standard
' error, and sends the present reading, (load - zero) * span with point decimals, whenever 300 ms
' pass with nothing sent, so that a reading does not follow an answer within the program's wait.
' Usage: LoadCell.exe [load], the raw load on the cell (12.34 when none is given).
Module LoadCell
    Private ReadOnly line As New Object
    Private ReadOnly quiet As Stopwatch = Stopwatch.StartNew
    Private settings As Dictionary(Of String, String)
    Private load As String = "12.34"

    Sub Main(ByVal args As String())
        If args.Length > 0 Then load = args(0)
        Reset()
        Dim readings As New Threading.Thread(AddressOf SendReadings) With {.IsBackground = True}
        readings.Start()

        Dim input As IO.Stream = Console.OpenStandardInput()
        Dim command As String = ""
        Dim b As Integer = input.ReadByte()
        Do While b >= 0
            command &= ChrW(b)
            If command.EndsWith(vbCrLf) Then
                command = command.TrimEnd(vbCrLf.ToCharArray)
                Console.Error.WriteLine(command)
                SyncLock line
                    Send(Answer(command))
                End SyncLock
                command = ""
            End If
            b = input.ReadByte()
        Loop
    End Sub

    Private Sub Reset()
        settings = New Dictionary(Of String, String) From {
            {"unit", "kg"}, {"zero", "0"}, {"span", "1"}, {"sample", "10"}, {"point", "2"}}
    End Sub

    Private Sub SendReadings()
        Do
            Threading.Thread.Sleep(10)
            SyncLock line
                If quiet.ElapsedMilliseconds >= 300 Then Send(Reading())
            End SyncLock
        Loop
    End Sub

    Private Sub Send(ByVal text As String)
        Console.Out.Write(text & vbCrLf)
        Console.Out.Flush()
        quiet.Restart()
    End Sub

    Private Function Reading() As String
        Dim value As Double = (Val(load) - Val(settings("zero"))) * Val(settings("span"))
        Return value.ToString("F" & settings("point"), Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function Answer(ByVal command As String) As String
        Select Case command
            Case "$pv?"
                Return Reading()
            Case "$zero"
                settings("zero") = load
                Return "OK"
            Case "$reset"
                Reset()
                Return "OK"
            Case "$list?"
                Return String.Join(",", settings.Select(Function(s) s.Key & "=" & s.Value))
        End Select

        Dim name As String = Mid(command, 2).TrimEnd("?"c)
        If command.StartsWith("$") AndAlso command.EndsWith("?") AndAlso settings.ContainsKey(name) Then
            Return settings(name)
        End If
        Dim parts As String() = Mid(command, 2).Split("="c)
        If command.StartsWith("$") AndAlso parts.Length = 2 AndAlso Valid(parts(0), parts(1)) Then
            settings(parts(0)) = parts(1)
            Return "OK"
        End If
        Return "ERR"
    End Function

    Private Function Valid(ByVal name As String, ByVal value As String) As Boolean
        Dim number As Integer
        Select Case name
            Case "unit"
                Return value.Length > 0 AndAlso value.Length <= 10
            Case "span"
                Return IsNumeric(value)
            Case "sample"
                Return Integer.TryParse(value, number) AndAlso number > 0
            Case "point"
                Return value Like "[0-3]"
        End Select
        Return False
    End Function
End Module
