' Runs a timed agility test in which a random arrow tells the subject which way to run after
' passing a start switch, then lists, summarises and exports the trial times. Start resets the
' tallies and arms a 50 ms timer. Each tick polls the switch counters, starts the clock on the
' first ON signal, shows the arrow after IDDelay ms, and after the finish signals waits one more
' second before recording the trial through UpdateGrid. Stop, reached by the button or by the
' target count, closes the display and fills the average and best labels from the list. Copy
' Results reads those labels and the per-direction tallies to build clipboard text and, when
' enabled, a spreadsheet row.
Option Strict Off
Option Explicit On
Friend Class frmDirector
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Direction drawn by RandomDirection for the current trial; UpdateGrid uses it to pick which
	''' tally gets the time.
	''' </summary>
	Dim direction As Short
	''' <summary>
	''' Completed trials in this run. The tick raises it just before UpdateGrid, which numbers the
	''' row with it, and compares it with targetnumber to end the run.
	''' </summary>
	Dim IDTrials As Short
	Dim IDstarttime As Integer
	Dim startmessage As String
	''' <summary>
	''' Per-direction trial counts; RandomDirection compares each opposite pair to keep the
	''' directions balanced.
	''' </summary>
	Dim leftcount, rightcount, backcount, forecount As Short
	''' <summary>
	''' UpdateGrid adds each rounded trial time divided by 1000 to the matching sum.
	''' </summary>
	Dim leftsum, rightsum, backsum, foresum, leftrightratio, forebackratio As Single
	Dim leftavg, rightavg, foreavg, backavg As Single
	
	''' <summary>
	''' Set once the arrow has been drawn for the current trial, so the tick draws it only once per
	''' trial.
	''' </summary>
	Dim DelayOver As Boolean
	''' <summary>
	''' True during the one-second pause between seeing the finish signals and recording the trial.
	''' </summary>
	Dim Waited As Boolean
	''' <summary>
	''' True from Load until the first spreadsheet write, so the heading rows go out once per
	''' opening of the form; Start and Reset leave it alone.
	''' </summary>
	Dim testnew As Boolean
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub

	Private Sub cmdCopyResults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyResults.Click
		Dim outstring As String
		Dim j As Short
		
        ' Builds a tab-separated report with a header, one line per listed trial (number, time,
        ' direction) and the summary labels, which CalculateSummary fills only when the run is
        ' stopped.
        outstring = "Intelligent Director Test" & vbNewLine
        outstring = outstring & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & vbNewLine
        outstring = outstring & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     Mass: " & Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbNewLine
		
        outstring = outstring & "Trial" & vbTab & "Time" & vbTab & "Direction" & vbNewLine
        For j = 0 To ListViewDirector.Items.Count - 1
			outstring = outstring & ListViewDirector.Items.Item(j).SubItems.Item(0).Text & vbTab
			outstring = outstring & ListViewDirector.Items.Item(j).SubItems.Item(1).Text & vbTab
			outstring = outstring & ListViewDirector.Items.Item(j).SubItems.Item(2).Text & vbTab
			outstring = outstring & vbNewLine
		Next 
		
        outstring = outstring & vbNewLine & "SUMMARY" & vbNewLine
        outstring = outstring & vbTab & "average time   " & vbTab & lblAverageTime.Text & vbNewLine
        outstring = outstring & vbTab & "best time          " & vbTab & lblBestTime.Text & vbNewLine
		
		' Ratios are computed only when both sides have at least one trial, which avoids dividing
		' by zero. For example, left average 2.0 s and right average 1.6 s give 1.25. The averages
		' and ratios stay in fields, and WriteToExcel reads them. Start clears them, so a side with
		' no trials gives 0.
		If leftcount >= 1 And rightcount >= 1 Then
			leftavg = leftsum / leftcount
			rightavg = rightsum / rightcount
			leftrightratio = leftavg / rightavg
            outstring = outstring & vbTab & "left:right ratio   " & vbTab & Format(leftrightratio, "0.00") & vbNewLine
		End If
		
		If forecount >= 1 And backcount >= 1 Then
			foreavg = foresum / forecount
			backavg = backsum / backcount
			forebackratio = foreavg / backavg
            outstring = outstring & vbTab & "fore:back ratio   " & vbTab & Format(forebackratio, "0.00") & vbNewLine
		End If
		
        outstring = outstring & "   " & vbNewLine
		
        ' The report is on the clipboard before PasteAndSave is called, and the ratio block above
        ' runs before WriteToExcel.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(outstring)
		
		Call PasteAndSave()
		
		If exceloutput Then
			Call WriteToExcel()
		End If
		
        cmdCopyResults.Text = "Trial Saved"
		cmdReset.Focus()
	End Sub
	
	Private Sub WriteToExcel()
		Dim cell As String
		Dim columncode As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
		Dim rowcount As String
		' Example: with excelrowoutput at 5, the title goes to row 6 and the column titles to row
		' 7, and the data row is then written at 8.
		If testnew Then 'output the descriptive heading
			excelrowoutput = excelrowoutput + 1
            rowcount = Trim(Str(excelrowoutput))
			ExcelObjectOutput.Sheets(1).Range("A" & rowcount).Value = "Intelligent Director Testing on " & Format(Today, "Long Date")
			excelrowoutput = excelrowoutput + 1
			rowcount = Trim(Str(excelrowoutput))
			' Bold and italic cover the whole row from A to Z, though only A to J get titles.
			ExcelObjectOutput.Sheets(1).Range("A" & rowcount & ":" & "Z" & rowcount).Font.Bold = True
            ExcelObjectOutput.Sheets(1).Range("A" & rowcount).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("B" & rowcount).Value = "Mass"
            ExcelObjectOutput.Sheets(1).Range("C" & rowcount).Value = "Avg Time"
            ExcelObjectOutput.Sheets(1).Range("D" & rowcount).Value = "Best Time"
            ExcelObjectOutput.Sheets(1).Range("E" & rowcount).Value = "Avg Left"
            ExcelObjectOutput.Sheets(1).Range("F" & rowcount).Value = "Avg Right"
            ExcelObjectOutput.Sheets(1).Range("G" & rowcount).Value = "L/R Ratio"
            ExcelObjectOutput.Sheets(1).Range("H" & rowcount).Value = "Avg Fore"
            ExcelObjectOutput.Sheets(1).Range("I" & rowcount).Value = "Avg Back"
            ExcelObjectOutput.Sheets(1).Range("J" & rowcount).Value = "F/B Ratio"
			ExcelObjectOutput.Sheets(1).Range("A" & rowcount & ":" & "Z" & rowcount).Font.Italic = True
			excelrowoutput = excelrowoutput + 1
			testnew = False
		End If
		' Data row: A name, B mass, C and D the summary label text, and E to J the averages and
		' ratios to three decimals.
		rowcount = Trim(Str(excelrowoutput))
		
        cell = "A" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname
        cell = "B" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = Format(Athlete(CurrentAthlete).Bodymass, "0.00")
        cell = "C" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = lblAverageTime.Text
        cell = "D" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = lblBestTime.Text
        cell = "E" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = Format(leftavg, "0.000")
        cell = "F" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = Format(rightavg, "0.000")
        cell = "G" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = Format(leftrightratio, "0.000")
        cell = "H" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = Format(foreavg, "0.000")
        cell = "I" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = Format(backavg, "0.000")
        cell = "J" & rowcount
        ExcelObjectOutput.Sheets(1).Range(cell).Value = Format(forebackratio, "0.000")
		
		' Leaves excelrowoutput on the next empty row (9 in the example above), so each save adds
		' one row below the last.
		excelrowoutput = excelrowoutput + 1
	End Sub
	
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        lblAverageTime.Text = ""
        lblBestTime.Text = ""

        ' Clear removes the columns as well as the rows, which is why SetupList must add them
        ' again.
        ListViewDirector.Clear()
        SetupList()

        Call InitialiseCounters()
        cmdStart.Enabled = True
        ' Stopping the timer drops any trial in progress without recording it; the display form is
        ' not closed here.
        TimerID.Enabled = False
        cmdStart.Focus()
    End Sub

    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
        If DemoSwitch Then
            MsgBox("To simulate the switch changes press and release the left mouse button.  That is, when instructed to 'Start when ready' press and release the left mouse button.  When the arrow appears, press and release the mouse button again.  This will simulate running through the start switch to the target switch", MsgBoxStyle.Information, "Demo Mode")
        End If

        ' The per-direction tallies, averages and ratios are cleared here but not in Reset. The
        ' balancing in RandomDirection therefore starts fresh with each Start, and the list holds
        ' this run's trials only.
        IDTrials = 0
        ' Items.Clear keeps the columns, unlike the full Clear in Reset.
        ListViewDirector.Items.Clear()
        leftcount = 0
        rightcount = 0
        backcount = 0
        forecount = 0
        leftsum = 0
        rightsum = 0
        backsum = 0
        foresum = 0
        leftavg = 0 : rightavg = 0 : leftrightratio = 0
        foreavg = 0 : backavg = 0 : forebackratio = 0

        frmFSQDisplay.Show()
        ' 50 ms polling during a trial; the tick lengthens it to 1000 ms only for the pause before
        ' recording.
        TimerID.Interval = 50
        TimerID.Enabled = True
        Call TimeRunningButtons()
        DelayOver = False
        Waited = False
        ' With timerunning False the tick waits for an ON signal before starting the clock.
        timerunning = False
        Call InitialiseCounters()
        frmFSQDisplay.Message("Start when ready!")

    End Sub

    ''' <summary>
    ''' Public, and also called directly by the tick once targetnumber trials are recorded. It stops
    ''' polling before closing the display and summarising the list.
    ''' </summary>
    Public Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
        TimerID.Enabled = False
        timerunning = False
        Call TimeStoppedButtons()
        If PlayTestEndSound = BooleanVariable.True Then
            Call TestEndSound()
        End If
        frmFSQDisplay.Close()
        Call CalculateSummary()
        cmdCopyResults.Focus()

    End Sub

    Private Sub frmDirector_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If cmdStart.Enabled Then cmdStart.Focus()
    End Sub

    Private Sub frmDirector_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call SetupList()
        Call TimeStoppedButtons()
        Call InitialiseCounters()
        TimerID.Enabled = False
        ' testnew is set only here, and DirectorTest is True from here until FormClosed clears it.
        testnew = True
        DirectorTest = True
    End Sub

    Private Sub SetupList()

        Dim columnwidth As Integer

        ' Each column gets a third of the control width, e.g. 301 pixels gives CInt(100.33) = 100.
        columnwidth = CInt(ListViewDirector.Width / 3)
        ListViewDirector.Columns.Add("Trial No.", columnwidth, HorizontalAlignment.Right)
        ListViewDirector.Columns.Add("Time (s)", columnwidth, HorizontalAlignment.Left)
        ListViewDirector.Columns.Add("Direction", columnwidth, HorizontalAlignment.Left)

    End Sub

    Private Sub UpdateGrid()
        Dim trialtime As Single
        Dim stimes As String
        Dim itime As Integer
        Dim results(3) As String
        Dim lvItem As ListViewItem
        ' Static, so it keeps the previous trial number between calls.
        Static lastelement As Short

        ' CInt rounds to a whole number, half to even, and trialtime is then reset to that rounded
        ' value. For example, 1234.6 becomes 1235, which adds 1.235 to the direction's sum.
        trialtime = timeON(2) - timeON(1)
        itime = CInt(trialtime)
        stimes = FormatToSecs(itime)
        trialtime = itime
        ' The message already names the next trial, IDTrials + 1, since the tick raised IDTrials
        ' for the trial just finished.
        frmFSQDisplay.Message("Previous Time: " & stimes & vbLf & "Start rep: " & Str(IDTrials + 1) & " when ready")
        ' Str gives positive numbers a leading space, e.g. " 3".
        results(0) = Str(IDTrials)
        results(1) = stimes ' = mmss
        Select Case direction
            Case DirectionDiscrete.dirLeft
                results(2) = "Left"
                leftcount = leftcount + 1
                leftsum = leftsum + trialtime / 1000
            Case DirectionDiscrete.dirRight
                results(2) = "Right"
                rightcount = rightcount + 1
                rightsum = rightsum + trialtime / 1000
            Case DirectionDiscrete.dirFore
                results(2) = "Forward"
                forecount = forecount + 1
                foresum = foresum + trialtime / 1000
            Case DirectionDiscrete.dirBack
                results(2) = "Backward"
                backcount = backcount + 1
                backsum = backsum + trialtime / 1000
        End Select
        lvItem = New ListViewItem(results)
        ' A row is added only when the trial number rises past the last one added, so a repeated
        ' call for the same trial adds nothing; trial 1 resets the guard for a new run.
        If IDTrials = 1 Then lastelement = 0
        If IDTrials > lastelement Then
            ListViewDirector.Items.Add(lvItem)
        End If
        lastelement = IDTrials
    End Sub

    Private Sub TimeRunningButtons()
        cmdStop.Enabled = True
        cmdStart.Enabled = False
        cmdReset.Enabled = False
        cmdCopyResults.Enabled = False
        cmdClose.Enabled = False
    End Sub

    Private Sub TimeStoppedButtons()
        cmdStop.Enabled = False
        cmdStart.Enabled = True
        cmdReset.Enabled = True
        cmdCopyResults.Enabled = True
        cmdClose.Enabled = True
    End Sub

    Private Sub CalculateSummary()
        Dim i As Short
        Dim sum As Single
        Dim btime As Single
        Dim testtime As Single


        sum = 0
        ' btime starts at 999 and drops to any time at or below it. Times 1.500 and 2.100 give
        ' average 1.800 and best 1.500; an empty list gives 0.000 and 999.000.
        btime = 999
        For i = 0 To ListViewDirector.Items.Count - 1
            ' Val reads the leading number of the Time text.
            testtime = Val(ListViewDirector.Items(i).SubItems(1).Text)
            sum = sum + testtime
            If testtime <= btime Then btime = testtime
        Next i
        ' Start clears the list, so IDTrials is the number of listed rows.
        If IDTrials > 0 Then
            sum = sum / (IDTrials)
        End If
        lblAverageTime.Text = Format(sum, "#0.000")
        lblBestTime.Text = Format(btime, "#0.000")
    End Sub

    Private Sub RandomDirection()

        ' Keeps drawing until an enabled direction is accepted, so at least one of IDleft,
        ' IDright, IDforeward and IDbackward must be True for the loop to end.
        Do
            ' Reseeds from the system timer on every pass.
            Randomize()
            ' Gives a whole number from 1 to 4, which is compared with the DirectionDiscrete
            ' members.
            direction = Int(4 * Rnd() + 1)
            If direction = DirectionDiscrete.dirLeft And IDleft Then  'we have a left hit
                ' A side is accepted only if it is not ahead of its opposite, or if the opposite
                ' is disabled. With left 3 and right 2, both enabled, left is redrawn and right is
                ' accepted.
                If leftcount <= rightcount Or IDright = False Then
                    Exit Do
                End If
            ElseIf direction = DirectionDiscrete.dirRight And IDright Then 'we have a right hit
                If rightcount <= leftcount Or IDleft = False Then
                    Exit Do
                End If
            ElseIf direction = DirectionDiscrete.dirFore And IDforeward Then 'we have a forward hit
                If forecount <= backcount Or IDbackward = False Then
                    Exit Do
                End If
            ElseIf direction = DirectionDiscrete.dirBack And IDbackward Then  'we have a back hit
                If backcount <= forecount Or IDforeward = False Then
                    Exit Do
                End If
            End If
        Loop 
        ' Shows the arrow for the accepted direction on the display form.
        Select Case direction
            Case DirectionDiscrete.dirLeft
                frmFSQDisplay.LeftArrow()
            Case DirectionDiscrete.dirRight
                frmFSQDisplay.RightArrow()
            Case DirectionDiscrete.dirFore
                frmFSQDisplay.ForeArrow()
            Case DirectionDiscrete.dirBack
                frmFSQDisplay.BackArrow()
        End Select
    End Sub

    Private Sub frmDirector_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DirectorTest = False
    End Sub

    Private Sub TimerID_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerID.Tick
        ' Runs on every tick, before any timing decision.
        Call ProcessFalseSignals(False)

        If timerunning Then

            ' IDDelay is measured from the ON signal that started the clock.
            If Not DelayOver And timeGetTime() - starttime >= IDDelay Then
                Call RandomDirection()
                DelayOver = True
            End If

            ' Finishing needs at least two ON and two OFF signals. On the first tick that sees
            ' them, only the interval changes, so the trial is recorded on the next tick, about a
            ' second later.
            If countON >= 2 And countOFF >= 2 Then
                If Not Waited Then
                    Waited = True
                    Me.TimerID.Interval = 1000
                Else
                    ' InitialiseCounters runs only after UpdateGrid has read timeON for this
                    ' trial.
                    timerunning = False
                    IDTrials = IDTrials + 1
                    Call UpdateGrid()
                    TimerID.Interval = 50
                    Waited = False
                    DelayOver = False
                    Call InitialiseCounters()

                    ' The run stops when the count equals targetnumber.
                    If Me.IDTrials = targetnumber Then
                        cmdStop_Click(cmdStop, New System.EventArgs())
                    End If

                End If
            End If

        Else
            ' Before the clock starts, any ON signal starts it, and starttime becomes the base for
            ' IDDelay.
            If countON >= 1 Then
                starttime = timeGetTime()
                frmFSQDisplay.Message("Started!!")
                timerunning = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' With trials recorded, reads the time of the latest row (index IDTrials - 1, which must
    ''' exist) and names the next trial out of targetnumber. The closing line is appended in every
    ''' case, so with no trials only it is returned.
    ''' </summary>
    Private Function StepOnMessage() As String
        Dim s As String = ""

        If IDTrials < 1 Then
        Else
            s = "Time: "
            s = s & ListViewDirector.Items.Item(IDTrials - 1).SubItems.Item(1).Text & vbNewLine
            s = s & "Start next trial " & Format(IDTrials + 1, "0") & " of " & Format(targetnumber, "0")
        End If
        s = s & "Prepare for next trial"

        StepOnMessage = s
    End Function


End Class
