Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmPlannedUnplanned
	Inherits System.Windows.Forms.Form
	Dim direction As Short 'Current direction of movement
	Dim CODTrials As Short 'Current number of trials
	Dim CODstarttime As Integer 'Value of timer at start of experiment
	Dim UnplannedDelay As Integer 'Time from arrow presentation to signal
	Dim startmessage As String 'message to next display
	Dim leftcount, rightcount As Short 'Number of movements to left, right
	Dim backcount, forecount As Short 'Number of movements back, forward
	Dim leftsum, rightsum As Single 'Sum of movement times to left, right
	Dim backsum, foresum As Single 'Sum of movement times fore, back
	Dim leftrightratio, forebackratio As Single 'Left:right and Fore:back ratios
	Dim leftavg, rightavg As Single  'Average movement time to left and right
	Dim foreavg, backavg As Single  'Average movement time fore and back
	Dim DelayOver, Waited As Boolean  'Status of experiment delay and wait after signal
	Dim testnew As Boolean 'Indicates new run and test
	Dim IDtime As String  'Time of single movement
	Dim plan() As Boolean 'planned movement status array
	Dim directions() As String 'string array of directions
	Dim firstloop As Boolean
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
	
	Private Sub cmdCopyResults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyResults.Click
		Dim CODdat As String
        Dim RowNum As Short
		''start text string with header lines
		CODdat = "Planned or Unplanned COD Test" & vbCrLf
		CODdat = CODdat & "Date: " & VB.Format(Today, "Long Date") & " Time: " & VB.Format(TimeOfDay, "Medium Time") & vbCrLf
		CODdat = CODdat & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     " & "Mass: " & VB.Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf
        CODdat = CODdat & "Trial" & vbTab & "Time(s)" & vbTab & "Direction" & vbTab & "Planned" & vbCrLf
		''append the result lines for each sprint
        For RowNum = 0 To ListViewCOD.Items.Count - 1
            CODdat = CODdat & ListViewCOD.Items.Item(RowNum).SubItems(0).Text & vbTab 'trialnumber
            CODdat = CODdat & ListViewCOD.Items.Item(RowNum).SubItems(1).Text & vbTab 'time
            CODdat = CODdat & ListViewCOD.Items.Item(RowNum).SubItems(2).Text & vbTab 'direction
            CODdat = CODdat & ListViewCOD.Items.Item(RowNum).SubItems(3).Text & vbTab 'planned?
            CODdat = CODdat & vbCrLf 'line feed
        Next
		''append the summary results
		CODdat = CODdat & vbCrLf & "SUMMARY" & vbCrLf
		CODdat = CODdat & vbTab & "average time   " & vbTab & lblAverageTime.Text & vbCrLf
		CODdat = CODdat & vbTab & "best time          " & vbTab & lblBestTime.Text & vbCrLf
		' Both sides need at least one trial, or the average or the ratio would divide by zero.
		If leftcount >= 1 And rightcount >= 1 Then
			' These averages and ratios are also what WriteToExcel writes, so they must be worked
			' out before that call.
			leftavg = leftsum / leftcount
			rightavg = rightsum / rightcount
			leftrightratio = leftavg / rightavg
			CODdat = CODdat & vbTab & "left:right ratio   " & vbTab & VB.Format(leftrightratio, "0.00") & vbCrLf
		End If
		If forecount >= 1 And backcount >= 1 Then
			foreavg = foresum / forecount
			backavg = backsum / backcount
			forebackratio = foreavg / backavg
			CODdat = CODdat & vbTab & "fore:back ratio   " & vbTab & VB.Format(forebackratio, "0.00") & vbCrLf
		End If
		CODdat = CODdat & "   " & vbCrLf
		''copy CODdat string to clipboard
		My.Computer.Clipboard.Clear()
		' The clipboard is filled before PasteAndSave runs. Tab-separated fields paste into
		' separate spreadsheet columns.
		My.Computer.Clipboard.SetText(CODdat)
		PasteAndSave()
		If exceloutput Then
			WriteToExcel()
		End If
		cmdCopyResults.Text = "Trial Saved"
		cmdReset.Focus()
	End Sub
	Private Sub WriteToExcel()
		Dim excelrow As String
		Dim column As String
		column = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
		' testnew is set only in Load, so the title and heading rows are written once per opening
		' of this form. Each save after that adds only a data row.
		If testnew Then
			'write title of sprint test and headings
			excelrowoutput = excelrowoutput + 1
			excelrow = Trim(Str(excelrowoutput))
			ExcelObjectOutput.Sheets(1).Range("A" & excelrow).Value = "Planned or Unplanned COD Testing on " & VB.Format(Today, "Long Date")
			excelrowoutput = excelrowoutput + 1
			excelrow = Trim(Str(excelrowoutput))
			ExcelObjectOutput.Sheets(1).Range("A" & excelrow & ":" & "Z" & excelrow).Font.Bold = True
			ExcelObjectOutput.Sheets(1).Range("A" & excelrow).Value = "Name"
			ExcelObjectOutput.Sheets(1).Range("B" & excelrow).Value = "Mass"
			ExcelObjectOutput.Sheets(1).Range("C" & excelrow).Value = "Avg Time"
			ExcelObjectOutput.Sheets(1).Range("D" & excelrow).Value = "Best Time"
			ExcelObjectOutput.Sheets(1).Range("E" & excelrow).Value = "Avg Left"
			ExcelObjectOutput.Sheets(1).Range("F" & excelrow).Value = "Avg Right"
			ExcelObjectOutput.Sheets(1).Range("G" & excelrow).Value = "L/R Ratio"
			ExcelObjectOutput.Sheets(1).Range("H" & excelrow).Value = "Avg Fore"
			ExcelObjectOutput.Sheets(1).Range("I" & excelrow).Value = "Avg Back"
			ExcelObjectOutput.Sheets(1).Range("J" & excelrow).Value = "F/B Ratio"
			ExcelObjectOutput.Sheets(1).Range("A" & excelrow & ":" & "Z" & excelrow).Font.Italic = True
            ' excelrowoutput always ends at the next empty row, ready for the following save.
            excelrowoutput = excelrowoutput + 1
			testnew = False
		End If
        excelrow = Trim(Str(excelrowoutput))
        ExcelObjectOutput.Sheets(1).Range("A" & excelrow).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname
        ExcelObjectOutput.Sheets(1).Range("B" & excelrow).Value = VB.Format(Athlete(CurrentAthlete).Bodymass, "0.00")
        ExcelObjectOutput.Sheets(1).Range("C" & excelrow).Value = Me.lblAverageTime.Text
        ExcelObjectOutput.Sheets(1).Range("D" & excelrow).Value = Me.lblBestTime.Text
        ExcelObjectOutput.Sheets(1).Range("E" & excelrow).Value = VB.Format(leftavg, "0.000")
        ExcelObjectOutput.Sheets(1).Range("F" & excelrow).Value = VB.Format(rightavg, "0.000")
        ExcelObjectOutput.Sheets(1).Range("G" & excelrow).Value = VB.Format(leftrightratio, "0.000")
        ExcelObjectOutput.Sheets(1).Range("H" & excelrow).Value = VB.Format(foreavg, "0.000")
        ExcelObjectOutput.Sheets(1).Range("I" & excelrow).Value = VB.Format(backavg, "0.000")
        ExcelObjectOutput.Sheets(1).Range("J" & excelrow).Value = VB.Format(forebackratio, "0.000")
        excelrowoutput = excelrowoutput + 1
	End Sub
	
	Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
		'reset fields and grid for new test
		Me.lblAverageTime.Text = ""
		Me.lblBestTime.Text = ""
		' Clear removes the columns as well as the items, so SetupList has to rebuild them.
		Me.ListViewCOD.Clear()
		Call SetupList()
		InitialiseCounters()
		''enable start button only
		cmdStart.Enabled = True
		TimerID.Enabled = False
		cmdStart.Focus()
	End Sub
	
	Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
		'sets and starts variables and arrays, shows frmFSQDisplay, and starts timer
		If DemoSwitch Then
			MsgBox("To simulate the switch changes press and release the left mouse button." & "  That is, when instructed to 'Start when ready' press and release the left mouse button." & "  When the arrow appears, press and release the mouse button again." & "  This will simulate running through the start switch to the target switch", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Demo Mode")
		End If
		'initialise essential variables
		CODTrials = 0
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
		' The list holds this run's trials only.
		ListViewCOD.Items.Clear()
		'show large fullscreuen display form
		frmFSQDisplay.Show()
		' A 50 ms interval replaces the designer's 10 ms while a test runs.
		TimerID.Interval = 50
		TimerID.Enabled = True
		TimeRunningButtons()
		DelayOver = True
		Waited = True
		InitialiseCounters()
		Call RandomPlan()
		frmFSQDisplay.Message(("Start when ready!"))
		firstloop = True
	End Sub
	
	Public Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
		''stop the timer, buttons and close the large display form
		TimerID.Enabled = False
		TimeStoppedButtons()
		If PlayTestEndSound = BooleanVariable.True Then
			TestEndSound()
		End If
		frmFSQDisplay.Close()
		CalculateSummary()
		cmdCopyResults.Focus()
	End Sub
	
	Private Sub frmPlannedUnplanned_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		'focus the start button ifit is enabled
		If cmdStart.Enabled = True Then
			cmdStart.Focus()
		End If
	End Sub
	
	Private Sub frmPlannedUnplanned_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		''initalise for a new thing
		Call SetupList()
		Call TimeStoppedButtons()
		' The grid columns are built once here. Reset builds them again after clearing.
		Call InitialiseCounters()
		TimerID.Enabled = False
		testnew = True
	End Sub
	Private Sub UpdateGrid()
		'add grid with latest trial time from timeON(2) minus timeON(1)
		Dim newLVI As ListViewItem
		Dim newString(3) As String
		Dim NewTime As String
		Dim trialtime As Integer
		trialtime = timeON(2) - timeON(1)
		NewTime = FormatToSecs(trialtime)
		newString(0) = Str(CODTrials)
		newString(1) = NewTime
		newString(2) = directions(CODTrials)
		newString(3) = Str(plan(CODTrials))
		' The direction tallies in seconds, for the averages and ratios of Save Trial.
		Select Case directions(CODTrials)
			Case "left"
				leftcount = leftcount + 1
				leftsum = leftsum + trialtime / 1000
			Case "right"
				rightcount = rightcount + 1
				rightsum = rightsum + trialtime / 1000
			Case "fore"
				forecount = forecount + 1
				foresum = foresum + trialtime / 1000
		End Select
		' The latest time, for the display's "Previous Time".
		IDtime = NewTime
		newLVI = New ListViewItem(newString)
		ListViewCOD.Items.Add(newLVI)
	End Sub
	
	Public Sub SetupList()
        Dim MyWidth As Integer
        ' Four columns of equal width fill the list.
        MyWidth = ListViewCOD.Width / 4
        ListViewCOD.Columns.Add("Trial No.", MyWidth, HorizontalAlignment.Right)
        ListViewCOD.Columns.Add("Time (s)", MyWidth, HorizontalAlignment.Right)
        ListViewCOD.Columns.Add("Direction", MyWidth, HorizontalAlignment.Right)
        ListViewCOD.Columns.Add("Planned", MyWidth, HorizontalAlignment.Right)
	End Sub
	
	Private Sub TimeRunningButtons()
		'button status when timer is enabled
		cmdStop.Enabled = True
		cmdStart.Enabled = False
		cmdReset.Enabled = False
		cmdCopyResults.Enabled = False
        cmdClose.Enabled = False
	End Sub
	
	Private Sub TimeStoppedButtons()
		'button status when timer is stopped
		cmdStop.Enabled = False
		cmdStart.Enabled = True
		cmdReset.Enabled = True
		cmdCopyResults.Enabled = True
        cmdClose.Enabled = True
	End Sub
	
	Private Sub CalculateSummary()
		Dim RowNum As Short
		Dim xsum As Single
		Dim xmin As Single
		'calculate average and best times
		xsum = 0
		' The start value of 999 is replaced by the first row's time. With no rows it stays 999
		' and is shown as the best time.
		xmin = 999
        For RowNum = 0 To ListViewCOD.Items.Count - 1
            IDtime = Val(ListViewCOD.Items.Item(RowNum).SubItems(1).Text)
			xsum = xsum + IDtime
			If IDtime <= xmin Then
				xmin = IDtime
			End If
		Next 
		
		' CODTrials matches the row count because one row is added per trial. The check keeps an
		' empty run at an average of 0.
		If CODTrials > 0 Then
			xsum = xsum / CODTrials
		End If
		lblAverageTime.Text = VB.Format(xsum, "#0.000")
		lblBestTime.Text = VB.Format(xmin, "#0.000")
	End Sub
	
	''' <summary>
	''' Codes 1 to 4 are left, right, fore and back. A code is accepted only when that direction is
	''' enabled and has not been used more than its opposite, or when the opposite is disabled.
	''' </summary>
	Private Sub RandomDirection()
		''loop for random number that leads to a valid movement
		Do 
			Randomize()
			direction = VB.Int((4 * Rnd()) + 1)
			If (direction = DirectionDiscrete.dirLeft) And IDleft Then
				If (leftcount <= rightcount) Or Not IDright Then
					Exit Do
				End If
			End If
			If (direction = DirectionDiscrete.dirRight) And IDright Then
				If (rightcount <= leftcount) Or Not IDleft Then
					Exit Do
				End If
			End If
			If (direction = DirectionDiscrete.dirFore) And IDforeward Then
				If (forecount <= backcount) Or Not IDbackward Then
					Exit Do
				End If
			End If
			If (direction = DirectionDiscrete.dirBack) And IDbackward Then
				If (backcount <= forecount) Or Not IDforeward Then
					Exit Do
				End If
			End If
		Loop 
		'show appropriate planned movements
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
	Public Sub RandomPlan()
		''set plan arrays
		Dim randfrom, randto As Short
		Dim planmem As Boolean
		Dim directionmem As String
        Dim tt As Short
		' Upper bound targetnumber + 1 leaves a spare slot for the look-ahead at CODTrials + 1
		' after the final trial. Slot 0 is never set by the loops below.
		ReDim plan(targetnumber + 1)
		ReDim directions(targetnumber + 1)
		''assign planned true or false for movement and direction
        For tt = 1 To targetnumber
            ' Even trials are planned and odd trials unplanned. Directions cycle left, right, fore
            ' by tt Mod 3. For example, 6 trials give 3 planned, 3 unplanned and 2 of each
            ' direction.
            plan(tt) = tt Mod 2 = 0
            Select Case tt Mod 3
                Case 0
                    directions(tt) = "fore"
                Case 1
                    directions(tt) = "left"
                Case 2
                    directions(tt) = "right"
            End Select
        Next
		''loop once per trial, exchanging from random and random position in sequence
        For tt = 1 To targetnumber
            Randomize()
            randfrom = VB.Int((targetnumber * Rnd()) + 1)
            randto = VB.Int((targetnumber * Rnd()) + 1)
            planmem = plan(randfrom)
            directionmem = directions(randfrom)
            plan(randfrom) = plan(randto)
            plan(randto) = planmem
            directions(randfrom) = directions(randto)
            directions(randto) = directionmem
        Next tt
	End Sub
	
	Private Sub TimerID_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerID.Tick
		Dim speed As Single

		''if a click rejected because too quick
		ProcessFalseSignals(False)
        ' On the first tick only, a planned first trial shows its arrow straight away, since no
        ' earlier trial led up to it.
        If CODTrials = 0 And plan(1) And firstloop Then
            frmFSQDisplay.DisplayDirection((directions(CODTrials + 1)))
        End If
		firstloop = False
		''waiting and delay process
		''start delay if movement detected
		If DelayOver And Waited And countON >= 2 And countOFF >= 2 Then
			''set time the left click of the runthrough switch is first detected (timeON[1])
			''set random delay
			''start delay with delay over equal to false, next detection is target arrow
			starttime = timeGetTime()
			' Only unplanned trials get "Started!!" here; a planned trial already has its arrow on
			' screen.
			If (plan(CODTrials + 1) = False) Then frmFSQDisplay.Message(("Started!!"))
			DelayOver = False
            ' Running speed in m/s from the gate distance and the last gate-to-gate time in ms,
            ' e.g. 2.0 m over 400 ms gives 5 m/s.
            speed = Val(TextDistance.Text) / ((timeON(2) - timeON(1)) / 1000)
            ' The delay is the time needed to cover the delay distance at that speed, in ms: 2.0 m
            ' at 5 m/s gives 400 ms before the arrow appears.
            ' With no distance there is no speed to go by, and the arrow shows at once.
            UnplannedDelay = If(speed > 0, (Val(TextDelayDistance.Text) / speed) * 1000, 0)
		End If
		If Not DelayOver And timeGetTime - starttime >= UnplannedDelay Then
			DelayOver = True
			CODTrials = CODTrials + 1
			' The counter is raised before the grid update, so UpdateGrid and the arrays read the
			' trial that has just finished its delay.
			If (plan(CODTrials) = False) Then frmFSQDisplay.DisplayDirection((directions(CODTrials)))
			''update the grid of COD times and increment trials count
			Call UpdateGrid()
			Waited = False
		End If
		''wait before new trial is detected to allow timing to complete
		If Not Waited And countON >= 3 And countOFF >= 3 Then
			''wait until after movement status becomes inactive
			Waited = True
			DelayOver = True
			' Index CODTrials + 1 stays inside the arrays even after the last trial, because
			' RandomPlan sizes them to targetnumber + 1.
			If (plan(CODTrials + 1) = True) Then
				frmFSQDisplay.Message(("Previous Time: " & IDtime & vbLf & "Next Rep No: " & Str(CODTrials + 1) & vbCrLf & "PLANNED - WAIT for ARROW to start"))
			Else
				frmFSQDisplay.Message(("Previous Time: " & IDtime & vbLf & "Start rep: " & Str(CODTrials + 1) & " when ready"))
			End If
			InitialiseCounters()
			' A planned trial holds for 5 seconds before its arrow is shown. DoEvents keeps the
			' display and switch events running during the hold, but this tick handler does not
			' return until the hold ends.
			If plan(CODTrials + 1) = True Then
				Dim currentTime As Integer = timeGetTime
				Do
					Application.DoEvents()
				Loop Until timeGetTime - currentTime > 5000
				frmFSQDisplay.DisplayDirection((directions(CODTrials + 1)))
			End If
			' The test ends from inside the timer once the target number of trials has been
			' recorded.
			If CODTrials = targetnumber Then
				Call cmdStop_Click(cmdStop, New System.EventArgs())
			End If
		End If
	End Sub
	
	Private Function StepOnMessage() As String
		StepOnMessage = ""
		If CODTrials >= 1 Then
			StepOnMessage = "Time: "
			' Row CODTrials - 1 holds the latest trial, because rows are added in trial order
			' starting at index 0.
			StepOnMessage = StepOnMessage & ListViewCOD.Items.Item(CODTrials - 1).SubItems(1).Text & vbCrLf
			StepOnMessage = StepOnMessage & "Start next trial " & Format(CODTrials + 1, "0") & " of " & Format(targetnumber, "0")
		End If
		StepOnMessage = StepOnMessage & "Prepare for next trial"
	End Function
	
    
End Class
