Imports KMS

Public Class FirstTimeTests
    ' As MainForm's start-up does: the first-time window, then SaveConfig.
    Private Shared Sub ChooseBluetooth(ByVal dontShowAgain As CheckState)
        Dim setup As frmFirstTime = Forms.frmFirstTime
        setup.Show()
        setup.OptionButtonBluetooth.Checked = True
        setup.TextBoxComportManualEntry.Text = "/dev/rfcomm0"
        setup.CheckDontShow.CheckState = dontShowAgain
        setup.OKButton.PerformClick()
        SaveConfig()
    End Sub

    <Fact>
    Public Sub ChosenInterfaceAndPortAreSavedAndDontShowEndsFirstTime()
        OnUi(Sub()
                 firsttime = True
                 ChooseBluetooth(CheckState.Unchecked)
                 ' With the box unchecked, firsttime stays true in the config; checking it writes
                 ' false.
                 Assert.Equal("true", ReadWriteConfig.GetFromINI("Miscellaneous", "firsttime", "", ConfigFile))
                 ChooseBluetooth(CheckState.Checked)
                 Assert.Equal("false", ReadWriteConfig.GetFromINI("Miscellaneous", "firsttime", "", ConfigFile))
                 ' Choosing Bluetooth saves Bluetooth on, serial off and the port name typed in.
                 Assert.Equal("true", ReadWriteConfig.GetFromINI("Interface", "BlueToothInput", "", ConfigFile))
                 Assert.Equal("false", ReadWriteConfig.GetFromINI("Interface", "serialinput", "", ConfigFile))
                 Assert.Equal("/dev/rfcomm0", ReadWriteConfig.GetFromINI("Interface", "COMPORT", "", ConfigFile))

                 ' A serial unit saved at 9600 baud shows as XPV 3 or 4, and OK keeps the rate; the
                 ' ports are listed by their whole names.
                 BlueToothInput = False : serialinput = True : baudrate = 9600
                 Dim setup As frmFirstTime = Forms.frmFirstTime
                 setup.Show()
                 ' The port list must match SerialPort.GetPortNames item for item, in the same
                 ' order.
                 Assert.Equal(IO.Ports.SerialPort.GetPortNames(), setup.ListInterfaceCommPort.Items.Cast(Of String))
                 Assert.True(setup.OptionXPV34.Checked)
                 setup.OKButton.PerformClick()
                 Assert.Equal(9600, baudrate)
                 ' Serial input is turned off again and the rate set back to 115200 for later
                 ' tests.
                 serialinput = False : baudrate = 115200

                 ' The config is saved once more with Bluetooth off and COM1, so the file no
                 ' longer holds the Bluetooth choice made above.
                 BlueToothInput = False
                 comport = "COM1"
                 SaveConfig()
             End Sub)
    End Sub
End Class
