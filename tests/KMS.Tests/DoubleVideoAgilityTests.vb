Imports KMS

Public Class DoubleVideoAgilityTests
    <Fact>
    Public Sub ATrialPlaysBothClipsAndListsTheSplitTimes()
        OnUi(Sub()
                 ' A target of one trial makes the first finished trial end the test.
                 targetnumber = 1
                 ' The clips come from the sample media folder under DataFolder; the path is built
                 ' with backslashes.
                 mediafolder = DataFolder & "\MultiMedia\Sample\"
                 Dim test As FormDoubleVAT = Forms.FormDoubleVAT
                 test.Show()
                 test.cmdStart.PerformClick()
                 Dim video As FormVideo = Forms.FormVideo
                 Assert.True(WaitFor(Function() video.LabelVideoMessage.Text = "Start when ready"))
                 Dim clip1 As String = video.AxWindowsMediaPlayer1.URL, clip2 As String = video.AxWindowsMediaPlayer2.URL
                 Assert.NotEqual(clip1, clip2)

                 ' SwitchOn is given the switch time in ms: 1000 starts the trial and shows clip
                 ' 1, 2500 swaps to clip 2, and 4750 ends the trial.
                 SwitchOn(1000)
                 Assert.True(WaitFor(Function() video.AxWindowsMediaPlayer1.Visible))
                 SwitchOn(2500)
                 Assert.True(WaitFor(Function() video.AxWindowsMediaPlayer2.Visible And Not video.AxWindowsMediaPlayer1.Visible))
                 SwitchOn(4750)
                 Assert.True(WaitFor(Function() test.ListViewVAT.Items.Count = 1))

                 Dim row As ListViewItem = test.ListViewVAT.Items(0)
                 ' Columns are trial number, the two splits and the total: 2500 - 1000 = 1.500 s,
                 ' 4750 - 2500 = 2.250 s, 4750 - 1000 = 3.750 s, then each clip's file name
                 ' without extension.
                 Assert.Equal({"1", "1.500", "2.250", "3.750", IO.Path.GetFileNameWithoutExtension(clip1), IO.Path.GetFileNameWithoutExtension(clip2)},
                              row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.Trim).ToArray)
                 ' The target number of trials stops the test with its summary.
                 Assert.Equal("3.750", test.lblAverageTime.Text)
                 ' With one trial, best and average are both that trial's total.
                 Assert.Equal("3.750", test.lblBestTime.Text)
                 Assert.True(test.cmdCopyResults.Enabled)

                 ' Save Trial appends the trial to the results document and the Excel output sheet,
                 ' which Excel's Quit saves.
                 test.cmdCopyResults.PerformClick()
                 Assert.Contains("3.750", Forms.frmDocument.RichTextBox.Text)
                 CleanUpExcel()
                 ' The output sheet's last two lines must be its header row and this trial's row,
                 ' tab-separated.
                 Dim saved As String() = IO.File.ReadAllLines(IO.Path.Combine(DataFolder, "Kinematic Measurement System.txt"))
                 Assert.Equal({"Name", "Mass", "Avg Total Time", "Best Total Time"}, saved(saved.Length - 2).Split(ControlChars.Tab).Take(4).ToArray)
                 Assert.Equal({"3.750", "3.750"}, saved(saved.Length - 1).Split(ControlChars.Tab).Skip(2).Take(2).ToArray)
                 ' Excel is set up again after the clean-up for the tests that follow.
                 SetupExcelKMS()
                 test.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub TooFewClipsForTwoATrialLeavesStartDisabled()
        OnUi(Sub()
                 ' Seven trials at two clips each ask for more clips than the sample folder gives,
                 ' so opening the test must show its message and keep Start disabled.
                 targetnumber = 7
                 mediafolder = DataFolder & "\MultiMedia\Sample\"
                 MessageCaptions.Clear()
                 Dim test As FormDoubleVAT = Forms.FormDoubleVAT
                 test.Show()
                 Assert.True(WaitFor(Function() MessageCaptions.Contains("Double Video Agility Test")))
                 Assert.False(test.cmdStart.Enabled)
                 test.Close()
                 ' Sets the target back to 6 for the tests that follow.
                 targetnumber = 6
             End Sub)
    End Sub
End Class
