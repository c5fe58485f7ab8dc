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
                 Assert.Equal("true", ReadWriteConfig.GetFromINI("Miscellaneous", "firsttime", "", ConfigFile))
                 ChooseBluetooth(CheckState.Checked)
                 Assert.Equal("false", ReadWriteConfig.GetFromINI("Miscellaneous", "firsttime", "", ConfigFile))
                 Assert.Equal("true", ReadWriteConfig.GetFromINI("Interface", "BlueToothInput", "", ConfigFile))
                 Assert.Equal("false", ReadWriteConfig.GetFromINI("Interface", "serialinput", "", ConfigFile))
                 Assert.Equal("/dev/rfcomm0", ReadWriteConfig.GetFromINI("Interface", "COMPORT", "", ConfigFile))

                 BlueToothInput = False
                 comport = "COM1"
                 SaveConfig()
             End Sub)
    End Sub
End Class
