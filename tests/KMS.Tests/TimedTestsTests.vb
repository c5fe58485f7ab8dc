Imports KMS

Public Class TimedTestsTests
    <Fact>
    Public Sub BoxTestSegmentsHoldTheRepsMadeInThem()
        OnUi(Sub()
                 ChooseTestRunner()
                 ' A duration of 11 s covers the whole 0–10 s segment and the start of the next
                 ' one, so the 10–20 label fills in before the test ends; the global is shared, so
                 ' it is set back to 90 at the end.
                 boxtestduration = 11
                 boxheight = 0.4
                 Dim box As frmBoxTest = Forms.frmBoxTest
                 box.Show()
                 box.cmdStart.PerformClick()
                 For rep As Integer = 1 To 3
                     ' The reps at 1500, 3000 and 4500 ms are posted before the first segment
                     ' closes, so Label0to10 should settle at " 3".
                     SwitchOn(rep * 1500)
                 Next
                 ' Each count, once reached, holds from tick to tick.
                 Dim first As New List(Of String), second As New List(Of String)
                 ' WaitFor records Label0to10 on every poll until Label10to20 first shows text,
                 ' which gives the full history of the first count.
                 Assert.True(WaitFor(Function()
                                         first.Add(box.Label0to10.Text)
                                         Return box.Label10to20.Text <> ""
                                     End Function, 12))
                 ' These six reps are posted only after the first segment has closed, so none of
                 ' them may change Label0to10.
                 For rep As Integer = 4 To 9
                     SwitchOn(rep * 1500)
                 Next
                 ' Re-enabling cmdStart is the sign that the test has finished.
                 Assert.True(WaitFor(Function()
                                         second.Add(box.Label10to20.Text)
                                         Return box.cmdStart.Enabled
                                     End Function, 3))
                 ' SkipWhile drops the readings taken before the count reached 3, and Distinct
                 ' must then leave " 3" alone; for example " 1"," 2"," 3"," 3" becomes {" 3"},
                 ' while a later change to " 4" would fail.
                 Assert.Equal({" 3"}, first.SkipWhile(Function(count) count <> " 3").Distinct)
                 Assert.Equal({" 6"}, second.SkipWhile(Function(count) count <> " 6").Distinct)
                 Assert.Equal(" 3", box.Label0to10.Text)
                 ' Peak power from the 6 reps of the best segment: 6 x 70 kg x 9.81 x 0.4 m / 10 s.
                 Assert.Equal("164.8", box.lblPeakPower.Text)
                 box.Close()
                 boxtestduration = 90
             End Sub)
    End Sub

    <Fact>
    Public Sub ContactTimeIsSavedInSecondsAfterTheRowsAlreadyWritten()
        OnUi(Sub()
                 ' A marker is written in column A of a fresh row so the contact form can be
                 ' checked not to overwrite rows already in use.
                 excelrowoutput = excelrowoutput + 1
                 Dim earlier As Integer = excelrowoutput
                 ExcelObjectOutput.Sheets(1).Range("A" & earlier).Value = "another test's row"
                 Dim contact As frmContact = Forms.frmContact
                 contact.Show()
                 ' 1311 − 1000 = 311 ms of contact, which the label shows as 0.311 s.
                 SwitchOn(1000) : SwitchOff(1311)
                 Assert.True(WaitFor(Function() contact.lblContactTime.Text = "0.311", 3))
                 contact.cmdCopy.PerformClick()
                 Assert.Contains("Contact Time = 0.311 s", Forms.frmDocument.RichTextBox.Text)
                 Assert.Equal("another test's row", ExcelObjectOutput.Sheets(1).Range("A" & earlier).Value)
                 ' The contact time lands in column E three rows below the marker, and the shared
                 ' row pointer ends four rows past it.
                 Assert.Equal("0.311", ExcelObjectOutput.Sheets(1).Range("E" & (earlier + 3)).Value)
                 Assert.Equal(earlier + 4, excelrowoutput)
                 contact.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub BalanceTotalsAreRightWithTheSwitchPressedAtTheEnd()
        OnUi(Sub()
                 targettime = 1
                 ' The on-screen switch records clock times, a unit times from its zeroing at Start.
                 For Each onScreen As Boolean In {True, False}
                     DemoSwitch = onScreen
                     Dim balance As frmBalance = Forms.frmBalance
                     balance.Show()
                     balance.cmdStart.PerformClick()
                     Dim start As Integer = If(onScreen, starttime, 0)
                     ' The switch is off 0–200 and 500–700 (0.4 s) and on 200–500 and 700–1000
                     ' (0.3 + 0.3 = 0.6 s); the last contact is still closed when the 1 s test
                     ' ends.
                     SwitchOn(start + 200) : SwitchOff(start + 500) : SwitchOn(start + 700)
                     Assert.True(WaitFor(Function() balance.cmdStart.Enabled, 3))
                     Assert.Equal({"0.60", "0.40"}, {balance.lblTotalON.Text, balance.lblTotalOFF.Text})
                     balance.Close()
                 Next
                 DemoSwitch = False
                 targettime = 10
             End Sub)
    End Sub

    <Fact>
    Public Sub BalanceWithNoContactIsBalancedForTheWholeTest()
        OnUi(Sub()
                 targettime = 1
                 Dim balance As frmBalance = Forms.frmBalance
                 balance.Show()
                 balance.cmdStart.PerformClick()
                 Assert.True(WaitFor(Function() balance.cmdStart.Enabled, 3))
                 ' With no switch events at all, the whole 1 s counts as OFF.
                 Assert.Equal({"0.00", "1.00"}, {balance.lblTotalON.Text, balance.lblTotalOFF.Text})
                 balance.Close()
                 targettime = 10
             End Sub)
    End Sub

    <Fact>
    Public Sub FastFeetCountsTheContactsAfterStartAndTheirFrequency()
        OnUi(Sub()
                 targettime = 1
                 Dim feet As frmFastFeet = Forms.frmFastFeet
                 feet.Show()
                 ' This ON comes before Start, so it must not be counted; only the four at 750,
                 ' 1000, 1250 and 1500 ms are.
                 SwitchOn(500)
                 feet.cmdStart.PerformClick()
                 For contact As Integer = 1 To 4
                     SwitchOn(500 + contact * 250)
                 Next
                 Assert.True(WaitFor(Function() feet.cmdStart.Enabled, 3))
                 Assert.Equal(" 4", feet.lblContacts.Text)
                 ' 4 contacts in the last tick's elapsed time, just under the second.
                 Assert.InRange(Val(feet.lblFrequency.Text), 4.0, 4.5)
                 feet.Close()
                 targettime = 10
             End Sub)
    End Sub

    <Fact>
    Public Sub GaitAnalysisGivesFlightAndContactForEachFoot()
        OnUi(Sub()
                 targettime = 1
                 Dim gait As frmGaitAnalysis = Forms.frmGaitAnalysis
                 gait.Show()
                 gait.cmdStart.PerformClick()
                 ' Right foot strikes first, then left, then right again.
                 SwitchOn(1000)
                 Assert.True(WaitFor(Function() gait.lblInfo.Text.StartsWith("Timing"), 3))
                 ' Right contact 1000–1250 = 250 and right flight 1250–1400 = 150; left contact
                 ' 1400–1620 = 220 and left flight 1620–1800 = 180.
                 SwitchOff(1250) : SwitchOn(1400) : SwitchOff(1620) : SwitchOn(1800) : SwitchOff(2050)
                 Assert.True(WaitFor(Function() Not gait.TimerGait.Enabled, 3))
                 Assert.Equal({"150", "250", "180", "220"}, {gait.lblRightFlight.Text, gait.lblRightContact.Text, gait.lblLeftFlight.Text, gait.lblLeftContact.Text})
                 ' The ratios are 150/250 = 0.60, 180/220 = 0.818 → 0.82, 180/150 = 1.20 and
                 ' 220/250 = 0.88.
                 Assert.Equal({"0.60", "0.82", "1.20", "0.88"}, {gait.lblRightFC.Text, gait.lblLeftFC.Text, gait.lblLRFlight.Text, gait.lblLRContact.Text})

                 ' A tick due while the strikes are summed (here posted before a tick) waits for
                 ' the next one, so each strike counts once.
                 gait.cmdStart.PerformClick()
                 ' The timer is stopped so that only the two tick calls below process the strikes.
                 gait.TimerGait.Stop()
                 SwitchOn(1000) : SwitchOff(1250) : SwitchOn(1400) : SwitchOff(1620) : SwitchOn(1800) : SwitchOff(2050)
                 Dim tick As Reflection.MethodInfo = GetType(frmGaitAnalysis).GetMethod("TimerGait_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                 ' The posted tick runs from the message queue, so it can only run while the
                 ' direct call below is processing messages.
                 gait.BeginInvoke(Sub() tick.Invoke(gait, {Nothing, EventArgs.Empty}))
                 tick.Invoke(gait, {Nothing, EventArgs.Empty})
                 ' Right strikes at 1000 and 1800, left at 1400; a double count would give higher
                 ' numbers.
                 Assert.Equal({"2", "1"}, {gait.lblRightStrikeCount.Text, gait.lblLeftStrikeCount.Text})
                 gait.Close()
                 targettime = 10
             End Sub)
    End Sub
End Class
