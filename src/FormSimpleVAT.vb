Friend Class FormSimpleVAT
    Inherits System.Windows.Forms.Form

    Dim direction As Short
    Dim VATTrials As Short
    Dim lastVATcount As Short
    Dim IDstarttime As Integer
    Dim startmessage As String
    Dim leftcount As Short
    Dim rightcount As Short
    Dim backcount As Short
    Dim forecount As Short
    Dim leftsum, rightsum, backsum, foresum, leftrightratio, forebackratio As Single
    Dim leftavg, rightavg, foreavg, backavg As Single
    Dim DelayOver As Boolean
    Dim Waited As Boolean
    Dim testnew As Boolean

    ''' <summary>
    ''' Slots run from 0 to 1000, so at most 1001 .wmv files fit.
    ''' </summary>
    Dim videofiles(1000) As String, videoplayed(1000) As Boolean
    Dim videocount As Short
    Dim numgates As Short

    Dim video1loaded, video1playing As Boolean
    Dim nextvideo As String ' video to be played next
    Dim lastvideo As String ' video just viewed - updated prior to play

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        FormVideo.Close()
        Close()

    End Sub

    Private Sub cmdCopyResults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyResults.Click
        Dim resultstring As String
        Dim i As Short
        ' Clear clipboard and copy results to it

        ' first, create a string containing the results
        resultstring = "Video Agility Test" & vbCrLf
        resultstring = resultstring & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & vbCrLf
        resultstring = resultstring & "Subject: " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).PlayerID & " " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Firstname & " " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Surname & "     Mass: " & Format(KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Bodymass, "0.00") & " " & KMSDeclares.massunit & vbCrLf
        resultstring = resultstring & "Trial" & vbTab & "Time" & vbTab & "Filename" & vbCrLf

        With ListViewVAT
            For i = 0 To .Items.Count - 1
                resultstring = resultstring & .Items(i).SubItems(0).Text & vbTab
                resultstring = resultstring & .Items(i).SubItems(1).Text & vbTab
                resultstring = resultstring & .Items(i).SubItems(2).Text & vbTab
                resultstring = resultstring & vbCrLf

            Next i
        End With

        resultstring = resultstring & vbCrLf & "SUMMARY" & vbCrLf
        resultstring = resultstring & vbTab & "average time   " & vbTab & lblAverageTime.Text & vbCrLf
        resultstring = resultstring & vbTab & "best time          " & vbTab & lblBestTime.Text & vbCrLf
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
        Dim Excel_column As String
        Dim Excel_row As String
        Dim trytext As String

        Dim alphabet As Object
        alphabet = New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "AA", "AB", "AC", "AD", "AE", "AF"}

        ' first, if is the new Excel file, then setup headings
        If testnew = True Then
            ' With excelrowoutput at 4, the title goes to row 5, headings to row 6 and this
            ' athlete's data to row 7, and the counter ends at 8.
            KMSDeclares.excelrowoutput = KMSDeclares.excelrowoutput + 1
            ' Str puts a leading space before positive numbers, and Trim removes it so the cell
            ' address reads like "A5".
            Excel_row = Trim(Str(KMSDeclares.excelrowoutput))
            ' Write to excel sheet 1
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row).Value = "Visual Agility Testing on " & Format(Today, "Long Date")
            ' Write to excel sheet 2
            KMSDeclares.ExcelObjectOutput.Sheets(2).Range("A" & Excel_row).Value = "Visual Agility Testing on " & Format(Today, "Long Date")
            KMSDeclares.excelrowoutput = KMSDeclares.excelrowoutput + 1
            Excel_row = Trim(Str(KMSDeclares.excelrowoutput))
            ' Write to excel sheet 1
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row & ":Z" & Excel_row).Font.Bold = True
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row).Value = "Name"
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("B" & Excel_row).Value = "Mass"
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("C" & Excel_row).Value = "Avg Time1"
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("D" & Excel_row).Value = "Best Time1"
            KMSDeclares.ExcelObjectOutput.Sheets(1).Range("A" & Excel_row & ":Z" & Excel_row).Font.Italic = True
            ' Write to excel sheet 2
            KMSDeclares.ExcelObjectOutput.Sheets(2).Range("A" & Excel_row & ":Z" & Excel_row).Font.Bold = True
            KMSDeclares.ExcelObjectOutput.Sheets(2).Range("A" & Excel_row).Value = "Name"
            KMSDeclares.ExcelObjectOutput.Sheets(2).Range("B" & Excel_row).Value = "Mass"
            KMSDeclares.ExcelObjectOutput.Sheets(2).Range("C" & Excel_row).Value = "Time"
            KMSDeclares.ExcelObjectOutput.Sheets(2).Range("D" & Excel_row).Value = "Video"
            KMSDeclares.ExcelObjectOutput.Sheets(2).Range("A" & Excel_row & ":Z" & Excel_row).Font.Italic = True
            KMSDeclares.excelrowoutput = KMSDeclares.excelrowoutput + 1
            testnew = False
        End If
        ' Each call writes one data row to sheet 1 and then moves the counter on. The next
        ' athlete's row is the one below.
        Excel_row = Trim(Str(KMSDeclares.excelrowoutput))
        Excel_column = "A" & Excel_row
        KMSDeclares.ExcelObjectOutput.Sheets(1).Range(Excel_column).Value = KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).PlayerID & " " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Firstname & " " & KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Surname
        Excel_column = "B" & Excel_row
        KMSDeclares.ExcelObjectOutput.Sheets(1).Range(Excel_column).Value = Format(KMSDeclares.Athlete(KMSDeclares.CurrentAthlete).Bodymass, "0.00")
        Excel_column = "C" & Excel_row
        KMSDeclares.ExcelObjectOutput.Sheets(1).Range(Excel_column).Value = lblAverageTime.Text
        Excel_column = "D" & Excel_row
        KMSDeclares.ExcelObjectOutput.Sheets(1).Range(Excel_column).Value = lblBestTime.Text
        Excel_column = "E" & Excel_row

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
        numgates = 1
        SetupTimes()
    End Sub

    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click

        If DemoSwitch = True Then MsgBox("To simulate the switch changes press and release the left mouse button.  That is, when instructed to 'Start when ready' press and release the left mouse button.  When the arrow appears, press and release the mouse button again.  This will simulate running through the start switch to the target switch", MsgBoxStyle.Information, "Demo Mode")

        VATTrials = 0
        lastVATcount = 0
        ListViewVAT.Items.Clear()
        video1playing = False
        ' Open video window and start first video
        FormVideo.Show()
        FormVideo.WindowState = System.Windows.Forms.FormWindowState.Maximized

        ' Close and Reset are disabled during a run, so the video window and counters cannot be
        ' torn down mid-trial.
        TimeRunningButtons()

        DelayOver = False
        Waited = False
        timerunning = False
        InitialiseCounters()
        TimerVAT.Enabled = True
        cmdCopyResults.Text = "Save Trial"
    End Sub

    Private Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click

        TimerVAT.Enabled = False
        timerunning = False

        ' Buttons are set before the summary is worked out, and Close is enabled again because
        ' TimeRunningButtons disabled it.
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

    Private Sub FormSimpleVAT_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        If cmdStart.Enabled = True Then cmdStart.Focus()

    End Sub

    Private Sub FormSimpleVAT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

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

        numgates = 1
        SetupTimes()

    End Sub

    ' setup columns for list view of test results
    Private Sub SetupListView()
        Dim width As Integer
        ' Integer assignment rounds the width, so 401 / 3 = 133.67 gives three columns of 134.
        width = ListViewVAT.Width / 3
        ListViewVAT.Columns.Add("Trial No.", width, HorizontalAlignment.Right)
        ListViewVAT.Columns.Add("Time (s)", width, HorizontalAlignment.Left)
        ListViewVAT.Columns.Add("Video", width, HorizontalAlignment.Left)
    End Sub

    ' update the list view of times after a trial
    Private Sub UpdateListView()
        Dim item(3) As String
        Dim newDataRow As ListViewItem
        Dim time As Integer
        Dim timestring As String

        ' The trial time is the difference between the first and second switch times, which
        ' FormatToSecs turns into the text shown.
        time = timeON(2) - timeON(1)
        timestring = FormatToSecs(time)
        ' Str gives a leading space, which the right-aligned trial column hides.
        item(0) = Str(VATTrials)
        item(1) = timestring
        item(2) = RemoveFilenameExtension(lastvideo)
        newDataRow = New ListViewItem(item)

        ' A row is added only when the trial number has risen, so each trial gives at most one
        ' row. StepOnMessage relies on row VATTrials-1 being the last trial.
        If VATTrials > lastVATcount Then ListViewVAT.Items.Add(newDataRow)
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

    ' calculate the average time and best time from the list view array
    Private Sub CalculateSummary()
        Dim i As Short
        Dim avgtime, besttime, worsttime As Single
        Dim newtime As Single
        Dim avgleftstep, bestleftstep, worstleftstep As Single
        Dim avgrightstep, bestrightstep, worstrightstep As Single
        avgtime = 0
        besttime = 999
        avgleftstep = 0
        bestleftstep = 999
        avgrightstep = 0
        bestrightstep = 999


        With ListViewVAT
            For i = 0 To .Items.Count - 1
                ' Times are parsed back from the list text. With no rows, the best time stays at
                ' its start value and shows 999.000, and the average shows 0.000.
                newtime = Val(.Items(i).SubItems(1).Text)
                avgtime = avgtime + newtime
                If newtime <= besttime Then besttime = newtime
            Next i
        End With
        If VATTrials > 0 Then
            ' The average divides by VATTrials, not by the row count. For example, rows 1.2, 1.5
            ' and 1.8 give 4.5 / 3 = 1.500, with best 1.200.
            avgtime = avgtime / VATTrials
        End If

        lblAverageTime.Text = Format(avgtime, "#0.000")
        lblBestTime.Text = Format(besttime, "#0.000")

    End Sub

    ' random direction generator 
    Private Sub RandomDirection()
        ' need to know how many videos in the playlist from user selection
        ' then randomly generate one that hasn't been shown
        Do
            Randomize()
            ' Gives a 1-based clip number from 1 to videocount, and the index used is one less.
            ' For example, with videocount 5 and Rnd 0.73, Int(4.65 + 1) = 5, so slot 4 is used.
            ' The loop only ends once an unplayed slot is drawn, so at least one videoplayed flag
            ' must still be False.
            direction = Int(videocount * Rnd() + 1)
        Loop Until videoplayed(direction - 1) = False
        videoplayed(direction - 1) = True

    End Sub


    Private Sub FormSimpleVAT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DirectorTest = False
        FormVideo.Close()
    End Sub

    Private Sub TimerVAT_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerVAT.Tick

        Dim timenow As Integer
        ProcessFalseSignals(False)

        ' run the video loading or player, if loaded
        If video1loaded = False Then
            ' this is triggered at the start of each new test, once beep and switch time has passed
            ' at which point the video is loaded
            TimerVAT.Enabled = False
            RandomDirection()
            nextvideo = videofiles(direction - 1)
            FormVideo.AxWindowsMediaPlayer1.Visible = False
            FormVideo.AxWindowsMediaPlayer1.URL = mediafolder & nextvideo
            ' The clip is played hidden to load it. After about 3 seconds it is stopped, so the
            ' trial's later play call starts it from the beginning.
            FormVideo.AxWindowsMediaPlayer1.Ctlcontrols.play()

            timenow = timeGetTime  ' Get time since Windows started (in milliseconds)
            FormVideo.Message("Loading video...")
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until timeGetTime - timenow > 2000
            FormVideo.AxWindowsMediaPlayer1.Visible = False
            video1loaded = True
            FormVideo.Message("Video Loaded")
            System.Windows.Forms.Application.DoEvents()

            timenow = timeGetTime  ' Get time since Windows started (in milliseconds)
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until timeGetTime - timenow > 1000
            FormVideo.AxWindowsMediaPlayer1.Ctlcontrols.stop()

            FormVideo.Message(StepOnMessage)

            InitialiseCounters()
            ' Stop, pressed while the clip loaded, has disabled itself and ended the run.
            TimerVAT.Enabled = cmdStop.Enabled

        End If

        ' play the video
        If countON = 1 Then

            FormVideo.Message(" ")
            If video1playing = False Then
                FormVideo.LabelVideoMessage.Visible = False
                FormVideo.AxWindowsMediaPlayer1.Visible = True
                ' Playing inside the maximized video form keeps fullScreen off.
                FormVideo.AxWindowsMediaPlayer1.Ctlcontrols.play()
                FormVideo.AxWindowsMediaPlayer1.fullScreen = False
            End If
            video1playing = True

        End If

        ' Detect the end of the video and cease test trial
        If countON >= 2 Then
            ' Stop video
            FormVideo.AxWindowsMediaPlayer1.Visible = False
            ' The message label is shown again so that StepOnMessage text is visible between
            ' trials.
            FormVideo.LabelVideoMessage.Visible = True
            timerunning = False
            video1loaded = False
            video1playing = False
            lastvideo = nextvideo


            VATTrials = VATTrials + 1
            UpdateListView()
            InitialiseCounters()

            ' The Stop handler is called directly when the target is reached, so it stops the
            ' timer, closes the video window and fills in the summary.
            If VATTrials = targetnumber Then cmdStop_Click(cmdStop, New System.EventArgs())

        End If

    End Sub

    Private Function StepOnMessage() As String
        ' display a message telling subject to set feet or otherwise start
        Dim cmess As String

        If VATTrials >= 1 Then
            cmess = "Previous Video: " & RemoveFilenameExtension(lastvideo) & " Time: "
            ' VATTrials is at least 1 here, and the row index counts from 0, so trial n is row
            ' n-1.
            cmess = cmess & ListViewVAT.Items((VATTrials - 1)).SubItems(1).Text & vbCrLf
            cmess = cmess & "Start next trial " & Format(VATTrials + 1, "0") & " of " & Format(targetnumber, "0")
        Else
            cmess = "Start when ready"
        End If


        StepOnMessage = cmess

    End Function

    ' check to see whether all the files required exist, if any are missing, offer the user the chance to find them
    ' or copy them after they have been acquired elsewhere. 
    Private Sub SetupPlayList()
        ' find names of videos
        Dim vf As String ' video filename
        Dim videotext As String
        Dim i As Short
        Dim explorerline As String

        vf = Dir(mediafolder & "*.wmv")
        i = 0
        ' Each found file takes the next slot and has its played flag cleared. videocount ends up
        ' as the number of files found.
        Do While vf <> ""
            If vf <> "." And vf <> ".." And vf <> "" Then
                videofiles(i) = vf
            End If
            videoplayed(i) = False

            vf = Dir()
            i = i + 1
        Loop

        ' however, if no .wmv videos in folder, then refuse to load

        videocount = i
        ' The check needs at least targetnumber clips, because each trial marks one clip played
        ' and RandomDirection needs an unplayed one. With fewer clips, Start stays disabled.
        If videocount < targetnumber Then

            videotext = "Number of videos available in the MultiMedia folder is less than the target number of trials. Add more unique video files or copies of video clips you want repeated."
            MsgBox(videotext, MsgBoxStyle.Information, "Video Agility Test")

            ' This opens an Explorer window with the video folder selected so the user can add
            ' clips.
            explorerline = "explorer.exe /n /e /select,""" & mediafolder & """"
            Shell(explorerline, AppWinStyle.MinimizedFocus)

            ' disable all buttons except Close button and open a new folder window onto the video folder
            ' for the user to fill with the required video data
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

    Private Sub SetupTimes()
        If numgates = 1 Then
            lblAverageTime.Visible = True
            lblBestTime.Visible = True
        End If
        If numgates = 2 Then
            lblAverageTime.Visible = True
            lblBestTime.Visible = True
        End If
        If numgates = 3 Then
            lblAverageTime.Visible = True
            lblBestTime.Visible = True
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
