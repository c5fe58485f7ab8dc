Imports KMS

Public Class RunningAndAgilityTests
    <Fact>
    Public Sub MultipleGateGivesSplitTimesAndSpeedsForTheGatesOfTheGateFile()
        OnUi(Sub()
                 ' The gate distances come from this file; the expected speeds below fit gates at
                 ' 5, 10, 20, 30 and 40 m.
                 GateSetupFile = "GateSetup.xls"
                 Dim gate As frmMultiGate = Forms.frmMultiGate
                 gate.Show()
                 ' The start gate, then the 5, 10, 20, 30 and 40 m gates.
                 For Each ms As Integer In {1000, 2000, 2800, 4300, 5800, 7300}
                     SwitchOn(ms)
                 Next
                 ' Total is the last gate minus the start gate: 7300 − 1000 = 6300 ms.
                 Assert.True(WaitFor(Function() gate.lblTotalTime.Text = "6.300", 3))
                 ' Column 2 is the time from the start gate, e.g. 4300 − 1000 = 3.300 at 20 m.
                 Assert.Equal({"1.000", "1.800", "3.300", "4.800", "6.300"}, gate.ListViewMultiGate.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(2).Text))
                 ' Column 3 is each segment's distance over its time: 5/1.0 = 5.000, 5/0.8 =
                 ' 6.250, then 10/1.5 = 6.667 three times.
                 Assert.Equal({"5.000", "6.250", "6.667", "6.667", "6.667"}, gate.ListViewMultiGate.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(3).Text))
                 ' Average is 40 m / 6.3 s ≈ 6.35; the maximum is the fastest segment, 6.667 shown
                 ' to two places.
                 Assert.Equal({"6.35", "6.67"}, {gate.lblAverageVelocity.Text, gate.lblMaxVelocity.Text})
                 gate.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub SprintTrainerSavesRepTimesWithBestWorstAndAverage()
        OnUi(Sub()
                 Dim sprint As frmSprintTrainer = Forms.frmSprintTrainer
                 sprint.Show()
                 ' Reset first, so reps left on the shared form by other use do not count.
                 sprint.CommandReset.PerformClick()
                 Dim rep As Integer = 0
                 For Each lap As (Start As Integer, Finish As Integer) In {(1000, 3500), (10000, 12100), (20000, 22800)}
                     ' Through the start gate (ON, OFF), then the finish gate (ON).
                     SwitchOn(lap.Start) : SwitchOff(lap.Start + 200)
                     ' The finish is sent only after the program has taken lap.Start as the start
                     ' time.
                     Assert.True(WaitFor(Function() starttime = lap.Start, 3))
                     SwitchOn(lap.Finish)
                     rep = rep + 1
                     ' Str puts a leading space before a positive number, and the label is
                     ' expected to match that text.
                     Assert.True(WaitFor(Function() sprint.lblReps.Text = Str(rep), 3))
                 Next
                 sprint.CommandSave.PerformClick()
                 Dim saved As String = Forms.frmDocument.RichTextBox.Text
                 ' The rep times 3500 − 1000, 12100 − 10000 and 22800 − 20000 on one line.
                 Assert.Contains("      2.500      2.100      2.800", saved)
                 ' Best 2.100, worst 2.800, and (2.5 + 2.1 + 2.8) / 3 ≈ 2.467.
                 For Each figure As String In {"Best time = 2.100", "Worst time = 2.800", "Average time = 2.467"}
                     Assert.Contains(figure, saved)
                 Next
                 ' Saved again, its sets are numbered from 1 again.
                 sprint.CommandSave.PerformClick()
                 Assert.DoesNotContain("Set  2", Forms.frmDocument.RichTextBox.Text)
                 sprint.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub SimpleVideoAgilityRunAgainListsOnlyItsOwnTrials()
        OnUi(Sub()
                 ' One trial per run, so a single finish ends each run; restored to 6 at the end.
                 targetnumber = 1
                 ' The later folder checks compare against this exact string, trailing backslash
                 ' included.
                 mediafolder = DataFolder & "\MultiMedia\Sample\"
                 Dim test As FormSimpleVAT = Forms.FormSimpleVAT
                 test.Show()
                 For Each trial As (Start As Integer, Finish As Integer) In {(5000, 6109), (9000, 9798)}
                     ' Reset before each run, so the list should hold only the last run's trial at
                     ' the end.
                     test.cmdReset.PerformClick()
                     test.cmdStart.PerformClick()
                     ' Start is pressed only once the video window says it is ready, and the
                     ' finish only once the player is visible.
                     Assert.True(WaitFor(Function() Forms.FormVideo.LabelVideoMessage.Text = "Start when ready"))
                     SwitchOn(trial.Start)
                     Assert.True(WaitFor(Function() Forms.FormVideo.AxWindowsMediaPlayer1.Visible))
                     SwitchOn(trial.Finish)
                     Assert.True(WaitFor(Function() test.cmdReset.Enabled))
                 Next
                 Assert.Equal(3, test.ListViewVAT.Columns.Count)
                 ' The second trial is 9798 − 9000 = 798 ms; the first run's 1.109 s must not be
                 ' listed.
                 Assert.Equal({"0.798"}, test.ListViewVAT.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text))
                 ' With one trial the average and the best are the same.
                 Assert.Equal({"0.798", "0.798"}, {test.lblAverageTime.Text, test.lblBestTime.Text})

                 ' Stop pressed while the clip loads ends the run: the timer stays off.
                 test.cmdReset.PerformClick()
                 ' Fires once, half a second after Start is pressed, and stops itself so Stop is
                 ' pressed only once.
                 Dim stopper As New System.Windows.Forms.Timer With {.Interval = 500}
                 AddHandler stopper.Tick, Sub()
                                              stopper.Stop()
                                              test.cmdStop.PerformClick()
                                          End Sub
                 stopper.Start()
                 test.cmdStart.PerformClick()
                 Assert.True(WaitFor(Function() test.cmdReset.Enabled))
                 ' Reset enabled again means the run ended, and the timer must be off with it.
                 Assert.False(test.TimerVAT.Enabled)

                 ' The video folder: Cancel keeps it, a chosen clip gives its folder.
                 Dim doubleClick = Sub() GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(test.TextBoxVideoFolder, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
                 Dim sample As String = IO.Path.Combine(DataFolder, "MultiMedia", "Sample")
                 ' Nothing answers the dialog with Cancel.
                 AnswerFileDialog(test.OpenFileDialogVideoFolder, Nothing)
                 doubleClick()
                 ' Cancel leaves the folder as it was set at the start of the test.
                 Assert.Equal(DataFolder & "\MultiMedia\Sample\", mediafolder)
                 AnswerFileDialog(test.OpenFileDialogVideoFolder, IO.Path.Combine(sample, "clip3.wmv"))
                 doubleClick()
                 ' The chosen clip's folder, followed by a forward slash.
                 Assert.Equal(sample & "/", mediafolder)
                 test.Close()
                 targetnumber = 6
             End Sub)
    End Sub

    <Fact>
    Public Sub FirstStepOnTheDisplayWindowTimesTheStepFromTheArrow()
        OnUi(Sub()
                 ' Steps come from mouse presses on the display window; set back to False at the
                 ' end.
                 DemoSwitch = True
                 ' As a unit's last reply leaves it: a wait for a reply would take the unit's time.
                 gotTime = True
                 Dim test As frmFirstStep = Forms.frmFirstStep
                 test.Show()
                 ' OnMouseDown and OnMouseUp are protected, so they are invoked by reflection;
                 ' down True presses, False releases.
                 Dim mouse = Sub(target As Control, down As Boolean) GetType(Control).GetMethod(If(down, "OnMouseDown", "OnMouseUp"), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                 Dim pressed, stepped As Integer
                 Dim trial = Sub()
                                 Dim display As frmFSQDisplay = Forms.frmFSQDisplay
                                 ' Onto the start mat: the display window's mouse held down.
                                 pressed = timeGetTime()
                                 mouse(display, True)
                                 ' Up to six seconds for timing to begin after the press.
                                 Assert.True(WaitFor(Function() timerunning, 6))
                                 ' Off the mat at the arrow, which fills the window, then onto the target mat and off.
                                 Dim arrow As Control = {display.PictureBoxLeft, display.PictureBoxRight}.Single(Function(picture) picture.Visible)
                                 mouse(arrow, False)
                                 ' The release just made is read back as the first entry of
                                 ' timeOFF, the upper bound for the start time.
                                 stepped = timeOFF(1)
                                 mouse(arrow, True)
                                 mouse(arrow, False)
                                 ' Timing stops after the target press and release.
                                 Assert.True(WaitFor(Function() Not timerunning, 4))
                             End Sub
                 ' A session of a step to each side gives the left:right ratio in the Excel row.
                 targetnumber = 2
                 test.cmdStart.PerformClick()
                 trial() : trial()
                 ' Start is enabled again once the session's trials are done.
                 Assert.True(WaitFor(Function() test.cmdStart.Enabled, 4))
                 test.cmdCopyResults.PerformClick()
                 ' Column G of the row just written; with a step to each side it holds a ratio
                 ' other than 0.000.
                 Assert.NotEqual("0.000", ExcelObjectOutput.Sheets(1).Range("G" & (excelrowoutput - 1)).Value)

                 ' Started again: one step, listed alone, and no ratio left from the session before.
                 targetnumber = 1
                 test.cmdStart.PerformClick()
                 trial()
                 Assert.True(WaitFor(Function() test.cmdStart.Enabled, 4))
                 ' The list view is found by name among all child controls.
                 Assert.Equal(1, DirectCast(test.Controls.Find("ListViewFirstStep", True)(0), ListView).Items.Count)
                 ' The start time lies between the moment before the press and the release.
                 Assert.InRange(starttime, pressed, stepped)
                 ' The best, and only, step is the release time minus the start time, formatted by
                 ' FormatToSecs.
                 Assert.Equal(FormatToSecs(stepped - starttime), test.lblBestFirstStep.Text)
                 test.cmdCopyResults.PerformClick()
                 ' A single-step session leaves column G at 0.000.
                 Assert.Equal("0.000", ExcelObjectOutput.Sheets(1).Range("G" & (excelrowoutput - 1)).Value)
                 test.Close()
                 DemoSwitch = False
                 targetnumber = 6
             End Sub)
    End Sub

    <Fact>
    Public Sub IntelligentDirectorGivesTrialTimesAndTheLeftRightRatio()
        OnUi(Sub()
                 targetnumber = 2
                 Dim director As frmDirector = Forms.frmDirector
                 director.Show()
                 director.cmdStart.PerformClick()
                 ' Trial 1 runs from the press at 1000 to the press at 2500: 1.500 s.
                 SwitchOn(1000) : SwitchOff(1200) : SwitchOn(2500) : SwitchOff(2700)
                 Assert.True(WaitFor(Function() director.ListViewDirector.Items.Count = 1, 4))
                 ' Trial 2: 6200 − 5000 = 1.200 s.
                 SwitchOn(5000) : SwitchOff(5200) : SwitchOn(6200) : SwitchOff(6400)
                 Assert.True(WaitFor(Function() director.cmdStart.Enabled, 4))
                 Dim rows = director.ListViewDirector.Items.Cast(Of ListViewItem).ToArray
                 Assert.Equal({"1.500", "1.200"}, rows.Select(Function(row) row.SubItems(1).Text))
                 ' (1.5 + 1.2) / 2 = 1.350; the best is the shorter trial.
                 Assert.Equal({"1.350", "1.200"}, {director.lblAverageTime.Text, director.lblBestTime.Text})
                 ' One trial each way: left time over right time.
                 Dim ratio As String = If(rows(0).SubItems(2).Text = "Left", "1.25", "0.80")
                 director.cmdCopyResults.PerformClick()
                 ' The report line has three spaces and a tab before the ratio.
                 Assert.Contains("left:right ratio   " & vbTab & ratio, Forms.frmDocument.RichTextBox.Text)

                 ' Started again without Reset: one trial, listed alone, and no ratio left in the
                 ' Excel row from the run before.
                 targetnumber = 1
                 director.cmdStart.PerformClick()
                 ' 2100 − 1000 = 1.100 s.
                 SwitchOn(1000) : SwitchOff(1200) : SwitchOn(2100) : SwitchOff(2300)
                 Assert.True(WaitFor(Function() director.cmdStart.Enabled, 4))
                 Assert.Equal({"1.100"}, director.ListViewDirector.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text))
                 Assert.Equal("1.100", director.lblAverageTime.Text)
                 director.cmdCopyResults.PerformClick()
                 ' Column G of the Excel row just copied.
                 Assert.Equal("0.000", ExcelObjectOutput.Sheets(1).Range("G" & (excelrowoutput - 1)).Value)
                 director.Close()
                 targetnumber = 6
             End Sub)
    End Sub

    <Fact>
    Public Sub PlannedAndUnplannedTrialsAreTimed()
        OnUi(Sub()
                 targetnumber = 2
                 Dim cod As frmPlannedUnplanned = Forms.frmPlannedUnplanned
                 cod.Show()
                 cod.cmdStart.PerformClick()
                 ' Start mat, target after the trial time, and back to the start mat.
                 Dim trial = Sub(finish As Integer)
                                 ' Each trial is timed from the press at 1000 to the target press
                                 ' at finish; the presses at 4000 and after come after that.
                                 SwitchOn(1000) : SwitchOff(1100) : SwitchOn(finish) : SwitchOff(finish + 100) : SwitchOn(4000) : SwitchOff(4100)
                                 ' The test takes countON back at 0 as the trial having been
                                 ' handled, and waits up to ten seconds for it.
                                 Assert.True(WaitFor(Function() countON = 0, 10))
                             End Sub
                 ' 2500 − 1000 = 1.500 s.
                 trial(2500)
                 ' The display shows the time of the trial just ended.
                 Assert.StartsWith("Previous Time: 1.500", Forms.frmFSQDisplay.LabelMessage.Text)
                 trial(2200)
                 Assert.True(WaitFor(Function() cod.cmdStart.Enabled, 3))
                 Dim rows = cod.ListViewCOD.Items.Cast(Of ListViewItem).ToArray
                 Assert.Equal({"1.500", "1.200"}, rows.Select(Function(row) row.SubItems(1).Text))
                 ' One trial is planned and one is not; sorting makes the check hold whichever
                 ' came first.
                 Assert.Equal({"False", "True"}, rows.Select(Function(row) row.SubItems(3).Text.Trim).OrderBy(Function(planned) planned))
                 Assert.Equal({"1.350", "1.200"}, {cod.lblAverageTime.Text, cod.lblBestTime.Text})
                 ' One trial each way: left time over right time.
                 Dim ratio As String = If(rows(0).SubItems(2).Text = "left", "1.25", "0.80")
                 cod.cmdCopyResults.PerformClick()
                 Assert.Contains("left:right ratio   " & vbTab & ratio, Forms.frmDocument.RichTextBox.Text)

                 ' Started again without Reset and with no distance: one trial, listed alone,
                 ' its arrow at once.
                 targetnumber = 1
                 ' An empty distance must not stop the run.
                 cod.TextDistance.Text = ""
                 cod.cmdStart.PerformClick()
                 trial(2300)
                 Assert.True(WaitFor(Function() cod.cmdStart.Enabled, 3))
                 ' 2300 − 1000 = 1.300 s, and only this run's trial is listed.
                 Assert.Equal({"1.300"}, cod.ListViewCOD.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(1).Text))
                 Assert.Equal("1.300", cod.lblAverageTime.Text)
                 cod.Close()
                 targetnumber = 6
             End Sub)
    End Sub
End Class
