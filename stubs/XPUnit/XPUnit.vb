' Stand-in for the timing units KMS reads switch times from, none of which is on this machine: the
' XP interface on a serial port ("serial", version 4.1), the XPV6+ USB unit behind the FTD2XX
' stand-in ("usb", version 6.1) and the Bluetooth mat ("bluetooth"). It sits on the far end of a
' pty pair made with socat. Lines typed on its input, "1" (switch closed, ON) and "0" (open, OFF),
' become switch records timed in ms from its own clock.
'   serial, usb: 0xCF gives the system information (a first byte, the version byte, three serial
'   bytes); 0xC1 gives a record of the current switch state; 0xC8 zeroes the clock; the buzzer
'   commands 0xC2 to 0xC6 are taken silently. A record is the status byte (bit 0 set = OFF) and the
'   time as three big-endian bytes: serial ends it with LF, usb puts a leading byte before it.
'   bluetooth: "z" zeroes the clock; records are "1,<ms>" and "0,<ms>" lines ending CR LF.
Module XPUnit
    Private mode As String
    Private output As IO.FileStream
    Private ReadOnly clock As Stopwatch = Stopwatch.StartNew()
    Private closed As Boolean

    Sub Main(ByVal args As String())
        If args.Length <> 2 OrElse Array.IndexOf({"serial", "usb", "bluetooth"}, args(0)) < 0 Then
            Console.Error.WriteLine("usage: XPUnit serial|usb|bluetooth <pty>")
            Environment.Exit(2)
        End If
        mode = args(0)
        output = New IO.FileStream(args(1), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim input As New IO.FileStream(args(1), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        Dim listener As New Threading.Thread(Sub() TakeCommands(input)) With {.IsBackground = True}
        listener.Start()

        Console.WriteLine(mode & " unit on " & args(1) & ": type 1 (switch ON) or 0 (switch OFF), one a line.")
        Dim line As String = Console.ReadLine()
        Do Until line Is Nothing
            If line.Trim() = "1" Or line.Trim() = "0" Then
                closed = (line.Trim() = "1")
                Send(Record())
            End If
            line = Console.ReadLine()
        Loop
    End Sub

    Private Sub TakeCommands(ByVal input As IO.FileStream)
        Dim command As Integer = input.ReadByte()
        Do Until command < 0
            If mode = "bluetooth" Then
                If command = AscW("z"c) Then clock.Restart()
            ElseIf command = &HCF Then
                Send({1, If(mode = "usb", &H61, &H41), &H12, &H34, &H56})
            ElseIf command = &HC1 Then
                Send(Record())
            ElseIf command = &HC8 Then
                clock.Restart()
            End If
            command = input.ReadByte()
        Loop
    End Sub

    Private Function Record() As Byte()
        Dim ms As Integer = CInt(clock.ElapsedMilliseconds And &HFFFFFF)
        If mode = "bluetooth" Then Return System.Text.Encoding.ASCII.GetBytes(If(closed, "1,", "0,") & ms & vbCrLf)
        Dim bytes As New List(Of Byte)
        If mode = "usb" Then bytes.Add(0)
        bytes.AddRange({CByte(If(closed, 0, 1)), CByte(ms >> 16), CByte((ms >> 8) And 255), CByte(ms And 255)})
        If mode = "serial" Then bytes.Add(10)
        Return bytes.ToArray()
    End Function

    Private Sub Send(ByVal bytes As Byte())
        SyncLock output
            output.Write(bytes, 0, bytes.Length)
            output.Flush()
        End SyncLock
    End Sub
End Module
