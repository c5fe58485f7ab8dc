Imports KMS

''' <summary>
''' Each test plays an XP timing unit through a DeviceLink pty: records go in as raw bytes, commands
''' the program sends are read back, and input is read either by calling the timer tick directly or
''' by a window's own timer.
''' </summary>
Public Class InterfaceLinkTests
    ' A record of switch ON at 32,968 ms (0x0080C8): its middle time byte is 128.
    Private Shared ReadOnly OnAt32968 As String = ChrW(0) & ChrW(&H80) & ChrW(&HC8)
    ' The units' replies to 0xCF: version 4.1 (serial) or 6.1 (USB), serial number 123456.
    Private Shared ReadOnly SerialInfo As String = ChrW(1) & ChrW(&H41) & ChrW(&H12) & ChrW(&H34) & ChrW(&H56)
    ''' <summary>
    ''' The same reply with version byte 0x61 instead of 0x41; the tests expect these to read as
    ''' V6.1 and V4.1, and the bytes 12 34 56 as serial number 123456.
    ''' </summary>
    Private Shared ReadOnly UsbInfo As String = ChrW(1) & ChrW(&H61) & ChrW(&H12) & ChrW(&H34) & ChrW(&H56)

    ''' <summary>
    ''' Runs the input timer's tick once, as the timer would; returns True so it can lead an And
    ''' condition in WaitFor and run on each poll.
    ''' </summary>
    Private Shared Function ReadInput() As Boolean
        Forms.frmTimer.TimerCheckInput_Tick(Nothing, EventArgs.Empty)
        Return True
    End Function

    <Fact>
    Public Sub SerialUnitGivesItsSystemInformationAndRecords()
        Using unit As New DeviceLink()
            OnUi(Sub()
                     comport = unit.PortName
                     serialinput = True
                     Forms.frmTimer.OpenSerialPort()
                     Assert.True(serialinput)
                     ' The reply waits in the port while GetXPSystemInfo sends 0xCF and waits.
                     unit.Write(SerialInfo)
                     GetXPSystemInfo()
                     ' The request went out as 0xCF followed by a line feed.
                     Assert.Equal(ChrW(&HCF) & vbLf, unit.Read(2))
                     Assert.Equal("V4.1", XPVersion)
                     Assert.Equal("123456", XPSerialNum)

                     Forms.frmTimer.ClearTimingData()
                     ' Clearing timing data sends 0xC8 (200), the unit's clock-zero command.
                     Assert.Equal(ChrW(200), unit.Read(1))
                     ' Nothing waiting: the tick does not wait for a line.
                     Dim quiet As Date = Now
                     ReadInput()
                     ' The tick must return at once, well under a second, when no bytes are
                     ' waiting.
                     Assert.True(Now < quiet.AddSeconds(1))
                     ' Serial record: status 0 (ON), the three time bytes, then LF.
                     unit.Write(ChrW(0) & OnAt32968 & vbLf)
                     Assert.True(WaitFor(Function() ReadInput() And ctON = 1, 5))
                     Assert.Equal(32968, tmON(1))
                     Assert.Equal(32968, timeON(1))
                     Assert.True(SwitchStatus())

                     ' A time byte of 10 (OFF at 2,755 ms: 01 00 0A C3) is data, not a line's end.
                     unit.Write(ChrW(1) & ChrW(0) & vbLf & ChrW(&HC3) & vbLf & ChrW(0) & OnAt32968 & vbLf)
                     ' Both records arrive in one write and must both be counted: the OFF first,
                     ' then the second ON.
                     Assert.True(WaitFor(Function() ReadInput() And ctON = 2, 5))
                     Assert.Equal(1, ctOFF)
                     Assert.Equal(2755, tmOFF(1))
                     Assert.Equal(32968, tmON(2))
                     Forms.frmTimer.SerialPort.Close()
                     serialinput = False
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub XPInterfaceWindowReadsTheUnitsReplySoTheNextRecordIsRight()
        Using unit As New DeviceLink()
            ' The answerer is started before the window opens, so it is already reading when the
            ' window sends 0xCF.
            Dim answer = unit.Answer(&HCF, SerialInfo)
            OnUi(Sub()
                     comport = unit.PortName
                     serialinput = True
                     Forms.frmTimer.OpenSerialPort()
                     InitialiseCounters()
                     Dim setup As frmSerialSetup = Forms.frmSerialSetup
                     setup.Show()
                     ' The window shows the serial number from the 0xCF reply, so the reply has
                     ' been read off the port before any record arrives.
                     Assert.Contains("Serial No. 123456", setup.lblXPSystemInfo.Text)
                     ' The window's own timer reads the input while it is open.
                     unit.Write(ChrW(0) & OnAt32968 & vbLf)
                     ' No tick is called here: the count can only rise through the window's own
                     ' timer.
                     Assert.True(WaitFor(Function() ctON = 1, 5))
                     Assert.Equal(32968, tmON(1))
                     Assert.Equal(0, ctOFF)
                     ' A buzzer duration outside 1 to 255 is refused.
                     setup.txtBuzzerDuration.Text = "300"
                     MessageCaptions.Clear()
                     setup.cmdSetBuzzerDuration.PerformClick()
                     Assert.True(WaitFor(Function() MessageCaptions.Contains("Invalid Buzzer Duration"), 3))
                     setup.Close()
                     ' The input timer is stopped before the port is closed, so no later tick
                     ' reads a closed port.
                     Forms.frmTimer.TimerCheckInput.Stop()
                     Forms.frmTimer.SerialPort.Close()
                     serialinput = False
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub APortThatCannotOpenTurnsTheSerialLinkOff()
        OnUi(Sub()
                 comport = "/dev/kms-no-such-port"
                 serialinput = True
                 MessageCaptions.Clear()
                 ' The input timer goes on ticking while the message is up.
                 Dim tick As Exception = New Exception("no message")
                 WhileMessageShows(Sub()
                                       Try
                                           ReadInput()
                                           tick = Nothing
                                       Catch ex As Exception
                                           tick = ex
                                       End Try
                                   End Sub)
                 Forms.frmTimer.OpenSerialPort()
                 Assert.Null(tick)
                 ' The failed open must turn serial input off and leave the port closed.
                 Assert.False(serialinput)
                 Assert.False(Forms.frmTimer.SerialPort.IsOpen)
                 ' No port name at all: the same message, and the port is not tried.
                 comport = ""
                 serialinput = True
                 Forms.frmTimer.OpenSerialPort()
                 Assert.False(serialinput)
                 ' COM1 is put back as the port for later tests.
                 comport = "COM1"
             End Sub)
    End Sub

    <Fact>
    Public Sub UsbUnitGivesItsSystemInformationAndRecordsThroughTheBridge()
        Using unit As New DeviceLink()
            ' Points the USB bridge at the pty, so the unit at its far end answers.
            Environment.SetEnvironmentVariable("FTD2XX_DEVICE", unit.PortName)
            Dim answer = unit.Answer(&HCF, UsbInfo)
            OnUi(Sub()
                     XPV6PlusInput = True
                     ' Open_USB_Port and GetXPV6PlusInfo answer with text; the info text carries
                     ' the serial number from the reply.
                     Assert.Equal("USB Port is open.", Open_USB_Port())
                     Assert.Contains("Serial No. 123456", GetXPV6PlusInfo())
                     Assert.Equal("V6.1", XPVersion)

                     InitialiseCounters()
                     ' USB record: a leading byte, then status 0 (ON) and the three time bytes,
                     ' with no LF.
                     unit.Write(ChrW(0) & ChrW(0) & OnAt32968)
                     Assert.True(WaitFor(Function() ReadInput() And ctON = 1, 5))
                     Assert.Equal(32968, tmON(1))
                     Close_USB_Port()

                     ' No device behind the bridge: the program's own "not found" answers.
                     Environment.SetEnvironmentVariable("FTD2XX_DEVICE", "/dev/kms-no-such-port")
                     ' Both calls must return their failure text rather than throw.
                     Assert.Equal("USB port failed to open.", Open_USB_Port())
                     Assert.Equal("Interface unit has not been found", GetXPV6PlusInfo())
                     XPV6PlusInput = False
                 End Sub)
            ' 0xCF was the first byte the unit got.
            Assert.Equal("", answer.Result)
        End Using
    End Sub

    <Fact>
    Public Sub XPInterfaceWindowOnUsbSendsWholeBuzzerCommandsAndReadsTheUnitsReply()
        Using unit As New DeviceLink()
            Environment.SetEnvironmentVariable("FTD2XX_DEVICE", unit.PortName)
            Dim answer = unit.Answer(&HCF, UsbInfo)
            OnUi(Sub()
                     XPV6PlusInput = True
                     Open_USB_Port()
                     Dim setup As frmSerialSetup = Forms.frmSerialSetup
                     ' Unchecking then checking the buzzer box sends two whole commands, C2 00 00
                     ' and C2 00 01, before the window sends 0xCF.
                     setup.chkBuzzerONOFF.CheckState = CheckState.Unchecked
                     setup.chkBuzzerONOFF.CheckState = CheckState.Checked
                     setup.Show()
                     Assert.Contains("Serial No. 123456", setup.lblXPSystemInfo.Text)
                     ' answer.Result holds every byte sent before 0xCF: the two buzzer commands,
                     ' three bytes each.
                     Assert.Equal(ChrW(&HC2) & ChrW(0) & ChrW(0) & ChrW(&HC2) & ChrW(0) & ChrW(1), answer.Result)

                     InitialiseCounters()
                     unit.Write(ChrW(0) & ChrW(0) & OnAt32968)
                     ' No tick is called: the window's timer reads the USB record.
                     Assert.True(WaitFor(Function() ctON = 1, 5))
                     Assert.Equal(32968, tmON(1))
                     Assert.Equal(0, ctOFF)
                     setup.Close()
                     Forms.frmTimer.TimerCheckInput.Stop()
                     Close_USB_Port()
                     XPV6PlusInput = False
                 End Sub)
        End Using
    End Sub
End Class
