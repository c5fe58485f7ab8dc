''' <summary>
''' A pty pair made by socat: the program opens PortName, and the test plays the unit at the far
''' end through socat's standard input and output.
''' </summary>
Public Class DeviceLink
    Implements IDisposable
    Private ReadOnly socat As Process
    Public ReadOnly PortName As String

    Public Sub New()
        Dim link As String = IO.Path.Combine(IO.Path.GetTempPath(), "kms-port-" & Guid.NewGuid.ToString("N"))
        Dim start As New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & link & " stdio") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        socat = Process.Start(start)
        Dim until As Date = Now.AddSeconds(5)
        Do Until IO.File.Exists(link) OrElse Now > until
            Threading.Thread.Sleep(20)
        Loop
        PortName = link
    End Sub

    Public Sub Write(ByVal text As String)
        Dim bytes As Byte() = System.Text.Encoding.GetEncoding(28591).GetBytes(text)
        socat.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
        socat.StandardInput.BaseStream.Flush()
    End Sub

    ''' <summary>
    ''' The next count bytes the program sent, each as the character of its code.
    ''' </summary>
    Public Function Read(ByVal count As Integer) As String
        Dim bytes(count - 1) As Byte, have As Integer
        Do While have < count
            have += socat.StandardOutput.BaseStream.Read(bytes, have, count - have)
        Loop
        Return System.Text.Encoding.GetEncoding(28591).GetString(bytes)
    End Function

    ''' <summary>
    ''' On a thread of its own, answers the program's command byte with reply, and gives the bytes
    ''' the program sent before that command.
    ''' </summary>
    Public Function Answer(ByVal command As Integer, ByVal reply As String) As Threading.Tasks.Task(Of String)
        Return Threading.Tasks.Task.Run(Function()
                                            Dim before As String = "", sent As String = Read(1)
                                            Do Until AscW(sent) = command
                                                before = before & sent
                                                sent = Read(1)
                                            Loop
                                            Write(reply)
                                            Return before
                                        End Function)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not socat.HasExited Then socat.Kill()
        socat.Dispose()
    End Sub
End Class
