''' <summary>
''' Double Video Agility Test, the two-video twin of FormSimpleVAT. Each trial plays two clips in
''' FormVideo: the first switch ON starts the first clip in player 1, the second ON (the first
''' target) switches to the second clip in player 2, and the third ON (the second target) ends the
''' trial.
''' </summary>
Friend Class FormDoubleVAT
    Inherits System.Windows.Forms.Form

    Dim VATTrials As Short
    Dim lastVATcount As Short
    Dim testnew As Boolean

    ''' <summary>
    ''' Slots run from 0 to 1000, so at most 1001 .wmv files fit.
    ''' </summary>
    Dim videofiles(1000) As String, videoplayed(1000) As Boolean
    Dim videocount As Short

    Dim videosloaded, video1playing, video2playing As Boolean
    Dim nextvideo1, nextvideo2 As String ' videos to be played next
    Dim lastvideo1, lastvideo2 As String ' videos just viewed - updated at the end of a trial

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        FormVideo.Close()
        Close()

    End Sub

    Private Sub cmdCopyResults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyResults.Click
        Dim resultstring As String
        Dim i, j As Short
        ' Clear clipboard and copy results to it

        ' first, create a string containing the results
        resultstring = "Double Video Agility Test" & vbCrLf
        resultstring = resultstring & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & vbCrLf
        resultstring = resultstring & "Subject: " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).PlayerID & " " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Firstname & " " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Surname & "     Mass: " & Format(KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Bodymass, "0.00") & " " & KMSDeclares.massunit & vbCrLf
        resultstring = resultstring & "Trial" & vbTab & "Time 1" & vbTab & "Time 2" & vbTab & "Total" & vbTab & "Video 1" & vbTab & "Video 2" & vbCrLf

        With ListViewVAT
            For i = 0 To .Items.Count - 1
                For j = 0 To 5
                    resultstring = resultstring & .Items(i).SubItems(j).Text & vbTab
                Next j
                resultstring = resultstring & vbCrLf
            Next i
        End With

        resultstring = resultstring & vbCrLf & "SUMMARY" & vbCrLf
        resultstring = resultstring & vbTab & "average total time" & vbTab & lblAverageTime.Text & vbCrLf
        resultstring = resultstring & vbTab & "best total time   " & vbTab & lblBestTime.Text & vbCrLf
        resultstring = resultstring & "   " & vbCrLf

        ' next, clear the clipboard and put some text on it
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(resultstring)
        PasteAndSave()

        If KMSDeclares.exceloutput = True Then WriteToExcel()

        ' Start sets this text back to "Save Trial" for the next run.
        cmdCopyResults.Text = "Trial Saved"
        ' put the focus on a different button so start button accessible if needed return key pressed
        cmdReset.Focus()

    End Sub

    ' Save data to Excel, if required
    Private Sub WriteToExcel()
        Dim Excel_row As String

        ' first, if is the new Excel file, then setup headings
        If testnew = True Then
            KMSDeclares.excelrowoutput = KMSDeclares.excelrowoutput + 1
            Excel_row = Trim(Str(KMSDeclares.excelrowoutput))
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row).Value = "Double Visual Agility Testing on " & Format(Today, "Long Date")
            KMSDeclares.excelrowoutput = KMSDeclares.excelrowoutput + 1
            Excel_row = Trim(Str(KMSDeclares.excelrowoutput))
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row & ":Z" & Excel_row).Font.Bold = True
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row).Value = "Name"
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("B" & Excel_row).Value = "Mass"
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("C" & Excel_row).Value = "Avg Total Time"
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("D" & Excel_row).Value = "Best Total Time"
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row & ":Z" & Excel_row).Font.Italic = True
            KMSDeclares.excelrowoutput = KMSDeclares.excelrowoutput + 1
            testnew = False
        End If
        ' Each call writes one data row to sheet 1 and then moves the counter on.
        Excel_row = Trim(Str(KMSDeclares.excelrowoutput))
        KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row).Value = KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).PlayerID & " " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Firstname & " " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Surname
        KMSDeclares.ExcelObjectOutput.Sheets(1).Range("B" & Excel_row).Value = Format(KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Bodymass, "0.00")
        KMSDeclares.ExcelObjectOutput.Sheets(1).Range("C" & Excel_row).Value = lblAverageTime.Text
        KMSDeclares.ExcelObjectOutput.Sheets(1).Range("D" & Excel_row).Value = lblBestTime.Text

        KMSDeclares.excelrowoutput = KMSDeclares.excelrowoutput + 1

    End Sub
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        ' Reset the counters
        lblAverageTime.Text = ""
        lblBestTime.Text = ""
        InitialiseCounters()
        cmdStart.Enabled = True
        TimerVAT.Enabled = False
        ' put the focus on start button, it may have changed with other button settings
        cmdStart.Focus()
        SetupPlayList()
    End Sub

    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click

        If DemoSwitch = True Then MsgBox("To simulate the switch changes press and release the left mouse button.  That is, when instructed to 'Start when ready' press and release the left mouse button.  When the first video plays, run to the first target and press and release the mouse button again; the second video then plays.  Press and release it once more at the second target to end the trial", MsgBoxStyle.Information, "Demo Mode")

        VATTrials = 0
        lastVATcount = 0
        ListViewVAT.Items.Clear()
        videosloaded = False
        video1playing = False
        video2playing = False
        ' Open video window; the videos are loaded on the first tick
        FormVideo.Show()
        FormVideo.WindowState = System.Windows.Forms.FormWindowState.Maximized

        ' Close and Reset are disabled during a run, so the video window and counters cannot be
        ' torn down mid-trial.
        TimeRunningButtons()

        timerunning = False
        InitialiseCounters()
        TimerVAT.Enabled = True
        cmdCopyResults.Text = "Save Trial"
    End Sub

    ''' <summary>
    ''' Public, so that a key press in FormVideo can end the test.
    ''' </summary>
    Public Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click

        TimerVAT.Enabled = False
        timerunning = False

        TimeStoppedButtons()

        If PlayTestEndSound = BooleanVariable.True Then
            TestEndSound()
        End If

        FormVideo.Close()

        ' Calculate average values of times and display
        CalculateSummary()

        ' highlight the Save Trial button - so enter can save and default to Display
        cmdCopyResults.Focus()
    End Sub

    Private Sub FormDoubleVAT_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        If cmdStart.Enabled = True Then cmdStart.Focus()

    End Sub

    Private Sub FormDoubleVAT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        ListViewVAT.Clear()
        SetupListView()
        TimeStoppedButtons()
        cmdStart.Enabled = True
        InitialiseCounters()
        TimerVAT.Enabled = False
        testnew = True

        ' mediafolder is joined directly to file names, so it must end with a backslash (or slash).
        If mediafolder = "" Then mediafolder = ProgramDataDirectory & "\MultiMedia\Sample\"
        TextBoxVideoFolder.Text = mediafolder
        SetupPlayList()

    End Sub

    ' setup columns for list view of test results
    Private Sub SetupListView()
        Dim width As Integer
        width = ListViewVAT.Width / 6
        ListViewVAT.Columns.Add("Trial No.", width, HorizontalAlignment.Right)
        ListViewVAT.Columns.Add("Time 1 (s)", width, HorizontalAlignment.Left)
        ListViewVAT.Columns.Add("Time 2 (s)", width, HorizontalAlignment.Left)
        ListViewVAT.Columns.Add("Total (s)", width, HorizontalAlignment.Left)
        ListViewVAT.Columns.Add("Video 1", width, HorizontalAlignment.Left)
        ListViewVAT.Columns.Add("Video 2", width, HorizontalAlignment.Left)
    End Sub

    ' update the list view of times after a trial
    Private Sub UpdateListView()
        Dim item(5) As String

        ' The first time runs from the start to the first target, the second from there to the
        ' second target.
        item(0) = Str(VATTrials)
        item(1) = FormatToSecs(timeON(2) - timeON(1))
        item(2) = FormatToSecs(timeON(3) - timeON(2))
        item(3) = FormatToSecs(timeON(3) - timeON(1))
        item(4) = RemoveFilenameExtension(lastvideo1)
        item(5) = RemoveFilenameExtension(lastvideo2)

        ' A row is added only when the trial number has risen, so each trial gives at most one
        ' row. StepOnMessage relies on row VATTrials-1 being the last trial.
        If VATTrials > lastVATcount Then ListViewVAT.Items.Add(New ListViewItem(item))
        lastVATcount = VATTrials

    End Sub

    Private Sub TimeRunningButtons()
        ' enable and disable menu buttons to avoid user mistakes
        ' buttons should be enabled when system not running, disabled when running
        cmdStop.Enabled = True
        cmdStart.Enabled = False
        cmdReset.Enabled = False
        cmdCopyResults.Enabled = False
        cmdClose.Enabled = False
    End Sub
    Private Sub TimeStoppedButtons()
        cmdStop.Enabled = False
        ' Start stays disabled after a run, so Reset must come first. Reset calls SetupPlayList,
        ' which clears the videoplayed flags that the previous run set.
        cmdStart.Enabled = False
        cmdReset.Enabled = True
        cmdCopyResults.Enabled = True
        cmdClose.Enabled = True
    End Sub

    ' calculate the average and best total time from the list view
    Private Sub CalculateSummary()
        Dim i As Short
        Dim avgtime, besttime, newtime As Single
        avgtime = 0
        besttime = 999

        With ListViewVAT
            For i = 0 To .Items.Count - 1
                newtime = Val(.Items(i).SubItems(3).Text)
                avgtime = avgtime + newtime
                If newtime <= besttime Then besttime = newtime
            Next i
        End With
        If VATTrials > 0 Then avgtime = avgtime / VATTrials

        lblAverageTime.Text = Format(avgtime, "#0.000")
        lblBestTime.Text = Format(besttime, "#0.000")

    End Sub

    ' draws a clip that has not been played in this run and marks it played
    Private Function RandomVideo() As String
        Dim clip As Short
        Do
            Randomize()
            clip = Int(videocount * Rnd())
        Loop Until videoplayed(clip) = False
        videoplayed(clip) = True
        RandomVideo = videofiles(clip)
    End Function

    Private Sub FormDoubleVAT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FormVideo.Close()
    End Sub

    Private Sub TimerVAT_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerVAT.Tick

        Dim timenow As Integer
        ProcessFalseSignals(False)

        ' load both videos, hidden, at the start of each trial
        If videosloaded = False Then
            TimerVAT.Enabled = False
            nextvideo1 = RandomVideo()
            nextvideo2 = RandomVideo()
            FormVideo.AxWindowsMediaPlayer1.Visible = False
            FormVideo.AxWindowsMediaPlayer2.Visible = False
            FormVideo.AxWindowsMediaPlayer1.URL = mediafolder & nextvideo1
            FormVideo.AxWindowsMediaPlayer2.URL = mediafolder & nextvideo2
            ' The clips are played hidden to load them, then stopped, so the trial's later play
            ' calls start them from the beginning.
            FormVideo.AxWindowsMediaPlayer1.Ctlcontrols.play()
            FormVideo.AxWindowsMediaPlayer2.Ctlcontrols.play()

            timenow = timeGetTime
            FormVideo.Message("Loading videos...")
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until timeGetTime - timenow > 2000
            FormVideo.AxWindowsMediaPlayer1.Ctlcontrols.stop()
            FormVideo.AxWindowsMediaPlayer2.Ctlcontrols.stop()
            videosloaded = True

            FormVideo.Message(StepOnMessage)

            InitialiseCounters()
            ' Stop, pressed while the clips loaded, has disabled itself and ended the run.
            TimerVAT.Enabled = cmdStop.Enabled

        End If

        ' the athlete has started: play the first video
        If countON = 1 And video1playing = False Then
            FormVideo.Message(" ")
            FormVideo.AxWindowsMediaPlayer1.Visible = True
            FormVideo.AxWindowsMediaPlayer1.Ctlcontrols.play()
            FormVideo.AxWindowsMediaPlayer1.fullScreen = False
            video1playing = True
        End If

        ' first target reached: switch to the second video
        If countON = 2 And video2playing = False Then
            FormVideo.AxWindowsMediaPlayer1.Ctlcontrols.stop()
            FormVideo.AxWindowsMediaPlayer1.Visible = False
            FormVideo.AxWindowsMediaPlayer2.Visible = True
            FormVideo.AxWindowsMediaPlayer2.Ctlcontrols.play()
            FormVideo.AxWindowsMediaPlayer2.fullScreen = False
            video2playing = True
        End If

        ' second target reached: the trial ends
        If countON >= 3 Then
            FormVideo.AxWindowsMediaPlayer2.Ctlcontrols.stop()
            FormVideo.AxWindowsMediaPlayer1.Visible = False
            FormVideo.AxWindowsMediaPlayer2.Visible = False
            FormVideo.LabelVideoMessage.Visible = True
            timerunning = False
            videosloaded = False
            video1playing = False
            video2playing = False
            lastvideo1 = nextvideo1
            lastvideo2 = nextvideo2

            VATTrials = VATTrials + 1
            UpdateListView()
            InitialiseCounters()

            If VATTrials = targetnumber Then cmdStop_Click(cmdStop, New System.EventArgs())

        End If

    End Sub

    Private Function StepOnMessage() As String
        ' display a message telling subject to set feet or otherwise start
        Dim cmess As String

        If VATTrials >= 1 Then
            cmess = "Previous Videos: " & RemoveFilenameExtension(lastvideo1) & ", " & RemoveFilenameExtension(lastvideo2) & " Time: "
            cmess = cmess & ListViewVAT.Items((VATTrials - 1)).SubItems(3).Text & vbCrLf
            cmess = cmess & "Start next trial " & Format(VATTrials + 1, "0") & " of " & Format(targetnumber, "0")
        Else
            cmess = "Start when ready"
        End If

        StepOnMessage = cmess

    End Function

    ' each trial plays two clips that have not been played in this run, so the folder must hold
    ' at least twice targetnumber clips
    Private Sub SetupPlayList()
        Dim vf As String ' video filename
        Dim i As Short

        vf = Dir(mediafolder & "*.wmv")
        i = 0
        Do While vf <> ""
            videofiles(i) = vf
            videoplayed(i) = False
            vf = Dir()
            i = i + 1
        Loop
        videocount = i

        If videocount < 2 * targetnumber Then
            MsgBox("Number of videos available in the MultiMedia folder is less than twice the target number of trials. Add more unique video files or copies of video clips you want repeated.", MsgBoxStyle.Information, "Double Video Agility Test")
            cmdStop.Enabled = False
            cmdStart.Enabled = False
            cmdReset.Enabled = False
            cmdCopyResults.Enabled = False
            cmdClose.Enabled = True
        Else
            cmdStop.Enabled = True
            cmdStart.Enabled = True
            cmdReset.Enabled = True
            cmdCopyResults.Enabled = True
            cmdClose.Enabled = True
        End If

    End Sub

    Private Sub TextBoxVideoFolder_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBoxVideoFolder.MouseDoubleClick
        OpenFileDialogVideoFolder.InitialDirectory = mediafolder
        If OpenFileDialogVideoFolder.ShowDialog() <> DialogResult.OK Then Exit Sub
        mediafolder = TrimFileNameFromPath(OpenFileDialogVideoFolder.FileName)
        TextBoxVideoFolder.Text = mediafolder
        SetupPlayList()
    End Sub

End Class
