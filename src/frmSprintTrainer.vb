' Times repeated sprints from shared signal counts and times, shows the running and finished rep
' times, and builds a report from them. A timer tick drives the timing: it reads the ON/OFF signal
' counts, fixes a start time, and when a second ON signal arrives it stores the rep in
' sprinttimes, advances sprintcount and resets the counters for the next rep. Reps roll over into
' sets once the rep label reaches targetnumber. Saving walks the stored reps to get best, worst,
' spread and average, puts a text report on the clipboard for PasteAndSave, and can then append a
' spreadsheet row that reads those same statistics.
Option Strict Off
Option Explicit On
Friend Class frmSprintTrainer
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Tick value taken when the start was detected; the live display counts from it, while stored
    ''' rep times count from starttime.
    ''' </summary>
    Dim timeofstart As Long
	Dim started As Boolean
	
    ''' <summary>
    ''' Indexed by sprintcount, so slots 0 to 200 hold rep times in the order they finished.
    ''' </summary>
    Dim sprinttimes(200) As Single
	Dim sprintcount As Short
	''' <summary>
	''' True from Load until the first spreadsheet write, so the title and header rows are written
	''' once per form session.
	''' </summary>
	Dim sprintnew As Boolean
    Dim setcount As Short
    Dim BestTime, worsttime, avgTime, sprintperdiff As Single
    Private Sub CheckSprintFeedback_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckSprintFeedback.CheckStateChanged
        ' Any state other than Unchecked counts as on, because Option Strict Off lets the
        ' CheckState value act as a Boolean.
        If CheckSprintFeedback.CheckState Then
            FormFeedback.Show()
        Else
            FormFeedback.Hide()
        End If

    End Sub
	
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
    End Sub

    Private Sub CommandReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandReset.Click
        InitialiseCounters()
        ' With sprintcount at zero, Save ignores the old times and new reps overwrite them from
        ' slot 0.
        sprintcount = 0
        lblTime.Text = "0.000"
        lblReps.Text = "0"
        lblSets.Text = "0"
        started = False
    End Sub

    Private Sub frmSprintTrainer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        InitialiseCounters()
        sprintnew = True
    End Sub

    Private Sub frmSprintTrainer_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FormFeedback.Hide()
    End Sub
    Private Sub TimerSprintTrainer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSprintTrainer.Tick
        ProcessFalseSignals(False)

        '*** Display readiness
        If countON = 1 And countOFF = 0 Then lblTime.Text = "Ready"

        '*** Check for errors in initial conditions
        If countON = 1 And countOFF = 1 Then
            ' Chooses which edge is the start. With ON at 1000 and OFF at 5000 the gap is 4000,
            ' over 3000, so the OFF time is used; with OFF at 2500 the ON time is used.
            If timeOFF(1) - timeON(1) > 3000 Then
                'initial condition
                starttime = timeOFF(1)
                timeofstart = timeGetTime
                started = True
            Else
                starttime = timeON(1)
                timeofstart = timeGetTime
                started = True
            End If
        End If

        If started Then
            ' Tick difference is divided by 1000 and shown with three decimals.
            lblTime.Text = Format((timeGetTime - timeofstart) / 1000, "0.000")
        End If

        ' A second ON signal ends the rep. With starttime 5000 and timeON(2) 9250 the stored time
        ' is 4.250.
        If Not (countON < 2) Then
            sprinttimes(sprintcount) = (timeON(2) - starttime) / 1000
            lblTime.Text = Format(sprinttimes(sprintcount), "0.000")
            lblReps.Text = Str(Val(lblReps.Text) + 1)

            '*** Give feedback if requested
            If CheckSprintFeedback.CheckState Then
                ' A time equal to the target counts as meeting it; only a slower time is reported
                ' as missed.
                If sprinttimes(sprintcount) > Val(TextSprintTarget.Text) Then
                    FormFeedback.Feedback(False, sprinttimes(sprintcount), Val(TextSprintTarget.Text), CheckPercentageFeedback.CheckState)
                Else
                    FormFeedback.Feedback(True, sprinttimes(sprintcount), Val(TextSprintTarget.Text), CheckPercentageFeedback.CheckState)
                End If
            End If

            ' Counters are cleared before the next tick so this rep is not recorded again, and
            ' started is cleared to stop the live display.
            InitialiseCounters()
            sprintcount = sprintcount + 1
            started = False
        End If

        ' Checked on every tick, so once the rep label reaches targetnumber it goes back to 0, the
        ' set label goes up by one and the end sound plays.
        If Val(lblReps.Text) >= targetnumber Then
            lblSets.Text = Str(Val(lblSets.Text) + 1)
            lblReps.Text = "0"
            My.Computer.Audio.Play(endoftestsoundfile, AudioPlayMode.Background)
        End If

    End Sub

    Private Sub CommandSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandSave.Click
        Dim outstring, tempstring As String
        Dim i As Short
        ' With no rep recorded there is nothing to save.
        If sprintcount = 0 Then Exit Sub
        ' Large start value so the first time always replaces it.
        BestTime = 100000000
        ' Sets are numbered from 1 in each save.
        setcount = 0
        worsttime = 0
        avgTime = 0
        outstring = ""
        outstring = "Sprint Trainer" & vbCrLf
        outstring = outstring & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & vbCrLf
        outstring = outstring & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     Mass: " & Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf

        For i = 0 To sprintcount - 1
            ' Same as i Mod targetnumber for a positive target. With a target of 5, set headings
            ' come before reps 0 and 5.
            If (i + targetnumber) Mod targetnumber = 0 Then
                setcount = setcount + 1
                outstring = outstring & vbCrLf & "Set " & Str(setcount) & vbCrLf
            End If
            outstring = outstring & "      " & Format(sprinttimes(i), "0.000")
            If sprinttimes(i) <= BestTime Then BestTime = sprinttimes(i)
            If sprinttimes(i) >= worsttime Then worsttime = sprinttimes(i)
            avgTime = avgTime + sprinttimes(i)
        Next
        ' sprintcount is at least 1 here because of the guard above.
        avgTime = avgTime / sprintcount
        ' Spread as a fraction of the best time. Best 4.0 and worst 4.5 give 0.125, shown as
        ' 12.5%.
        sprintperdiff = -(BestTime - worsttime) / BestTime

        outstring = outstring & vbCrLf & vbCrLf

        outstring = outstring & "Best time = " & Format(BestTime, "0.000") & vbCrLf
        outstring = outstring & "Worst time = " & Format(worsttime, "0.000") & vbCrLf
        outstring = outstring & "Difference = " & Format(worsttime - BestTime, "0.000") & "  (" & Format(sprintperdiff, "0.0%") & ")" & vbCrLf
        outstring = outstring & "Average time = " & Format(avgTime, "0.000") & vbCrLf


        outstring = outstring & vbCrLf & vbCrLf

        ' The report must be on the clipboard before PasteAndSave runs.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(outstring)
        PasteAndSave()
        ' Runs after the statistics pass because it writes the fields set above.
        If exceloutput Then WriteToExcel()


    End Sub
    Private Sub WriteToExcel()
        Dim excelcel As String
        Dim alphabet As String
        Dim tstring As String
        Dim temp As String

        alphabet = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        If sprintnew Then
            ' From excelrowoutput 0 the title goes in row 1, the header in row 2 and the data in
            ' row 3, and the counter ends at 4.
            excelrowoutput = excelrowoutput + 1
            temp = Trim(Str(excelrowoutput))

            ExcelObjectOutput.Sheets(1).Range("A" & temp).Value = "Jump Testing on " & Format(Today, "Long Date")
            excelrowoutput = excelrowoutput + 1
            temp = Trim(Str(excelrowoutput))
            ExcelObjectOutput.Sheets(1).Range("A" & temp & ":Z" & temp).Font.Bold = True
            ExcelObjectOutput.Sheets(1).Range("A" & temp).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("B" & temp).Value = "Mass"
            ExcelObjectOutput.Sheets(1).Range("C" & temp).Value = "Sets"
            ExcelObjectOutput.Sheets(1).Range("D" & temp).Value = "Reps"
            ExcelObjectOutput.Sheets(1).Range("E" & temp).Value = "Best"
            ExcelObjectOutput.Sheets(1).Range("F" & temp).Value = "Worst"
            ExcelObjectOutput.Sheets(1).Range("G" & temp).Value = "Diff"
            ExcelObjectOutput.Sheets(1).Range("H" & temp).Value = "Diff%"
            ExcelObjectOutput.Sheets(1).Range("I" & temp).Value = "Average"
            ExcelObjectOutput.Sheets(1).Range("J" & temp & ":Z" & temp).Font.Italic = True
            excelrowoutput = excelrowoutput + 1
            sprintnew = False
        End If

        ' Data row for this save. The counter goes up afterwards so the next save writes below it.
        temp = Trim(Str(excelrowoutput))
        excelcel = "A" & temp
        ' ID and name parts are joined with spaces.
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname
        excelcel = "B" & temp
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Format(Athlete(CurrentAthlete).Bodymass, "0.00")
        excelcel = "C" & temp
        ' setcount is the number of set headings from the last save, not the on-screen set label.
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Format(setcount, "0")
        excelcel = "D" & temp
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Format(sprintcount, "0")
        excelcel = "E" & temp
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Format(BestTime, "0.000")
        excelcel = "F" & temp
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Format(worsttime, "0.000")
        excelcel = "G" & temp
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Format(worsttime - BestTime, "0.000")
        excelcel = "H" & temp
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Format(sprintperdiff, "0.0%")
        excelcel = "I" & temp
        ExcelObjectOutput.Sheets(1).Range(excelcel).Value = Format(avgTime, "0.000")
        excelrowoutput = excelrowoutput + 1

    End Sub
End Class
