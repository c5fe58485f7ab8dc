Imports KMS

Public Class ViewMenuTests
    <Fact>
    Public Sub StatusBarItemShowsAndHidesTheStatusBar()
        OnUi(Sub()
                 ' The item toggles: the first click hides a visible status bar and the second
                 ' brings it back, so the form is left as it was found.
                 Forms.MainForm.mnuViewStatusBar.PerformClick()
                 Assert.False(Forms.MainForm.StatusStripKMSMain.Visible)
                 Forms.MainForm.mnuViewStatusBar.PerformClick()
                 Assert.True(Forms.MainForm.StatusStripKMSMain.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub OnScreenSwitchPressAndReleaseShowInSwitchStatus()
        OnUi(Sub()
                 ' The counters are reset so that the press and release below are counts 1.
                 InitialiseCounters()
                 Forms.MainForm.mnuViewScreenSwitch.PerformClick()
                 Forms.MainForm.mnuViewSwitchStatus.PerformClick()
                 Dim switch As frmOnScreenSwitch = Forms.frmOnScreenSwitch, status As frmSwitchStatus = Forms.frmSwitchStatus
                 Dim mouse As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
                 ' The mouse handlers are called directly with a left-button event instead of a
                 ' real click.
                 switch.cmdSwitch_MouseDown(switch.cmdSwitch, mouse)
                 Assert.True(WaitFor(Function() status.lblSwitch1Status.Text = "CLOSED", 3))
                 switch.cmdSwitch_MouseUp(switch.cmdSwitch, mouse)
                 Assert.True(WaitFor(Function() status.lblSwitch1Status.Text = "OPEN", 3))
                 Assert.Equal({1S, 1S}, {countON, countOFF})
                 ' Both times are recorded: the press after zero and the release no earlier than
                 ' the press.
                 Assert.True(timeOFF(1) >= timeON(1) And timeON(1) > 0)
                 ' A held key repeats its key-down: still one press and one release.
                 Dim key = Sub(down As Boolean) GetType(Control).GetMethod(If(down, "OnKeyDown", "OnKeyUp"), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(switch.cmdSwitch, {New KeyEventArgs(Keys.Space)})
                 key(True) : key(True) : key(False)
                 Assert.Equal({2S, 2S}, {countON, countOFF})
                 Forms.MainForm.mnuViewSwitchStatus.PerformClick()
                 Forms.MainForm.mnuViewScreenSwitch.PerformClick()
                 ' Closing the on-screen switch from the menu turns DemoSwitch off.
                 Assert.False(DemoSwitch)
             End Sub)
    End Sub

    <Fact>
    Public Sub TimerWindowListsCopiesAndClearsTheSwitchTimes()
        OnUi(Sub()
                 Forms.MainForm.mnuTimer.PerformClick()
                 Dim timer As frmTimer = Forms.frmTimer
                 InitialiseCounters()
                 SwitchOn(1000) : SwitchOff(1250) : SwitchOn(2000)
                 ' The tick is called directly to load the posted switch times into the grid
                 ' without waiting for the timer.
                 timer.TimerCheckInput_Tick(Nothing, EventArgs.Empty)
                 timer.cmdCopyData.PerformClick()
                 ' Each row is its number, then the ON and OFF times in seconds, all
                 ' tab-separated; the unfinished second contact has no OFF, so its row ends in a
                 ' tab.
                 Assert.Contains(" 1" & vbTab & "1.000" & vbTab & "1.250" & vbCrLf & " 2" & vbTab & "2.000" & vbTab & vbCrLf, Clipboard.GetText())

                 timer.cmdClearData.PerformClick()
                 timer.TimerCheckInput_Tick(Nothing, EventArgs.Empty)
                 ' After Clear, only the grid's placeholder new row may be left.
                 Assert.Equal(0, timer.TimingGrid.Rows.Cast(Of DataGridViewRow).Count(Function(row) Not row.IsNewRow))
                 Forms.MainForm.mnuTimer.PerformClick()
                 ' The timer is stopped so it stops polling once the window is toggled off.
                 timer.TimerCheckInput.Stop()
             End Sub)
    End Sub

    <Fact>
    Public Sub FalseSignalProcessorMergesAShortFalseSignalInEachMode()
        ' Contacts 2000-2600 and 2700-2800: ONs 700 ms apart, under the 1000 ms false signal delay.
        Dim kept As New Dictionary(Of Short, Integer()) From {
            {1, {2350, 2700}}, {2, {2700, 2800}}, {3, {2000, 2600}}, {4, {2000, 2600}}, {5, {2000, 2800}}}
        OnUi(Sub()
                 Forms.MainForm.mnuViewProcessor.PerformClick()
                 Dim processor As frmProcessorEngine = Forms.frmProcessorEngine
                 For Each mode As Short In kept.Keys
                     InitialiseCounters()
                     SwitchOn(2000) : SwitchOff(2600) : SwitchOn(2700) : SwitchOff(2800)
                     FalseSignalMode = mode
                     processor.cmdUpdate.PerformClick()
                     ' In every mode, one false signal is counted and the two contacts merge into
                     ' one.
                     Assert.Equal(" 1", processor.lblCountFalse.Text)
                     Assert.Equal({1S, 1S}, {countON, countOFF})
                     Assert.Equal(kept(mode), {timeON(1), timeOFF(1)})
                 Next
                 ' Led by an OFF: ON 1 pairs with OFF 2, which keeps the average of OFFs 2 and 3.
                 InitialiseCounters()
                 SwitchOff(1000) : SwitchOn(2000) : SwitchOff(2600) : SwitchOn(2700) : SwitchOff(2800)
                 FalseSignalMode = 1
                 processor.cmdUpdate.PerformClick()
                 Assert.Equal({1S, 2S}, {countON, countOFF})
                 ' OFF 1 stays at 1000, ON 1 is again 2350, and OFF 2 is (2600 + 2800) / 2 = 2700.
                 Assert.Equal({2350, 1000, 2700}, {timeON(1), timeOFF(1), timeOFF(2)})
                 Forms.MainForm.mnuViewProcessor.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub SystemStatusCopyPutsTheStatusLinesOnTheClipboard()
        OnUi(Sub()
                 ReportStatus("status line to copy")
                 Forms.FormSystemStatus.CommandCopy.PerformClick()
                 ' Copy puts the whole status text on the clipboard, so the newest line is at the
                 ' end followed by CR LF.
                 Assert.EndsWith("status line to copy" & vbCrLf, Clipboard.GetText())
                 ' An empty report leaves the clipboard empty.
                 Dim report As String = Forms.FormSystemStatus.TextStatus.Text
                 Forms.FormSystemStatus.TextStatus.Text = ""
                 Forms.FormSystemStatus.CommandCopy.PerformClick()
                 Assert.Equal("", Clipboard.GetText())
                 ' The original status text is put back so later tests see it.
                 Forms.FormSystemStatus.TextStatus.Text = report
             End Sub)
    End Sub
End Class
