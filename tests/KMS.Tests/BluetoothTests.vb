Imports KMS

Public Class BluetoothTests
    <Fact>
    Public Sub MatLinesBecomeSwitchTimesAndAnUnfinishedLineWaits()
        ' DeviceLink plays the mat at the far end of a pty pair; all the work runs on the UI
        ' thread through OnUi, so the port is read by calling BlueToothReadSerial from the waits
        ' below.
        Using mat As New DeviceLink()
            OnUi(Sub()
                     comport = mat.PortName
                     BlueToothInput = True
                     OpenBluetoothPort()
                     Assert.True(BlueToothInput)
                     Forms.frmTimer.ClearTimingData()
                     ' The first byte the program sends once the port is open and timing is
                     ' cleared must be "z", the mat's command to zero its clock.
                     Assert.Equal("z", mat.Read(1))

                     ' The second line has no CR LF yet, so it must wait in BTMessage as "0,14"
                     ' while only the first line, ON at 1250 ms, is counted.
                     mat.Write("1,1250" & vbCrLf & "0,14")
                     Assert.True(WaitFor(Function() ReadMat() And ctON = 1 And BTMessage = "0,14"))
                     Assert.Equal(1250, tmON(1))
                     Assert.Equal(1250, timeON(1))
                     Assert.Equal(0, ctOFF)
                     Assert.True(SwitchStatus())
                     ' Finishing the line gives "0,1480", an OFF at 1480 ms, which also turns the
                     ' switch state back to open.
                     mat.Write("80" & vbCrLf)
                     Assert.True(WaitFor(Function() ReadMat() And ctOFF = 1))
                     Assert.Equal(1480, tmOFF(1))
                     Assert.Equal(1, countOFF)
                     Assert.False(SwitchStatus())
                     Assert.StartsWith("0,1480", Forms.frmTimer.TextBoxSerialInput.Text)

                     CheckBluetooth()
                     Assert.Equal("Bluetooth " & mat.PortName, Forms.MainForm.ToolStripStatusLabelConnection.Text)
                     Forms.frmTimer.SerialPort.Close()
                     CheckBluetooth()
                     Assert.Equal("No Connection", Forms.MainForm.ToolStripStatusLabelConnection.Text)
                     BlueToothInput = False
                 End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Reads whatever the port holds, then returns True so the call can lead a WaitFor condition
    ''' and run on every poll.
    ''' </summary>
    Private Shared Function ReadMat() As Boolean
        BlueToothReadSerial()
        Return True
    End Function

    <Fact>
    Public Sub APortThatCannotOpenTurnsBluetoothOff()
        OnUi(Sub()
                 comport = "/dev/kms-no-such-port"
                 BlueToothInput = True
                 MessageCaptions.Clear()
                 OpenBluetoothPort()
                 ' Opening a port that does not exist must switch Bluetooth input off, and a later
                 ' send must not throw.
                 Assert.False(BlueToothInput)
                 ' Nothing is sent on a link that is not there.
                 BluetoothSendMessage("z")
             End Sub)
    End Sub
End Class
