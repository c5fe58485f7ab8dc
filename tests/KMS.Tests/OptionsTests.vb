Imports KMS

Public Class OptionsTests
    <Fact>
    Public Sub OptionsShowWholeAndOkSavesTypedValuesKeepingTheSerialInput()
        ' The link is disposed when the test ends, after the settings below are put back.
        Using unit As New DeviceLink()
            OnUi(Sub()
                     ' Serial input on the link's port, so the options window should open with
                     ' Serial chosen.
                     comport = unit.PortName
                     serialinput = True
                     Forms.MainForm.mnuViewOptions.PerformClick()
                     Dim options As frmOptions = Forms.frmOptions
                     ' The OK button must lie wholly inside the window's client area.
                     Assert.True(options.ClientRectangle.Contains(options.cmdOK.Bounds))
                     Assert.True(options.optSerial.Checked)
                     Assert.False(BlueToothInput)

                     options.txtTargetTime.Text = "12.5"
                     options.cmdOK.PerformClick()
                     Assert.False(options.Visible)
                     ' Overwritten before ReadConfig, so 12.5 can only come back from the saved
                     ' file.
                     targettime = 10
                     ReadConfig()
                     Assert.Equal(12.5!, targettime)
                     Assert.True(serialinput)
                     Assert.False(BlueToothInput)
                     Assert.Equal(unit.PortName, comport)

                     ' XBee chosen, with a stored rate the list lacks: serial is no longer the
                     ' input, and the rate stays. The ports are listed by their whole names.
                     baudrate = 230400
                     Forms.MainForm.mnuViewOptions.PerformClick()
                     options = Forms.frmOptions
                     Assert.Equal(IO.Ports.SerialPort.GetPortNames(), options.ListBoxCommPort.Items.Cast(Of String))
                     options.OptionXBee.Checked = True
                     options.cmdOK.PerformClick()
                     Assert.False(options.Visible)
                     Assert.False(serialinput)
                     Assert.Equal(230400, baudrate)
                     ' The file, not just the global, holds the new serial setting.
                     Assert.Equal("false", ReadWriteConfig.GetFromINI("Interface", "serialinput", "", ConfigFile))

                     ' The timer form's port is closed and the globals set back; SaveConfig writes
                     ' them so later tests read these values.
                     Forms.frmTimer.SerialPort.Close()
                     serialinput = False
                     XBeeInput = False
                     baudrate = 115200
                     targettime = 10
                     comport = "COM1"
                     SaveConfig()
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ATargetTimeItsCheckRefusesIsNotSaved()
        OnUi(Sub()
                 Dim ini As String = IO.Path.Combine(DataFolder, "KMSConfig.ini")
                 ' Kept as text so the file can be compared exactly after the refused OK.
                 Dim saved As String = IO.File.ReadAllText(ini)
                 Forms.MainForm.mnuViewOptions.PerformClick()
                 Dim options As frmOptions = Forms.frmOptions
                 options.txtTargetTime.Text = "abc"
                 ' Cleared so the assertion sees only captions of boxes closed after this click.
                 MessageCaptions.Clear()
                 options.cmdOK.PerformClick()
                 Assert.Contains("Minimum Target Time", MessageCaptions)
                 ' The window stays open, so the value can be corrected.
                 Assert.True(options.Visible)
                 Assert.Equal(saved, IO.File.ReadAllText(ini))
                 options.Close()
             End Sub)
    End Sub
End Class
