' Runs a first-step quickness test in which a timer polls the mat switch (or the display form's
' mouse state), waits for the athlete to stand still for a random hold, then shows a random
' direction arrow and times the step off the mat and the next contact. Start clears the
' per-session sums and enables the timer, and each completed trial passes through UpdateGrid into
' the list and the per-direction counts and sums. Stop, clicked or called when the target number
' of trials is reached, computes averages and bests from the list rows. Copy Results builds a
' tab-separated report from the list, the labels and the direction ratios, places it on the
' clipboard, calls PasteAndSave and may append one spreadsheet row. Heading rows are written once
' per form load.
Option Strict Off
Option Explicit On
Partial Friend Class frmFirstStep
    ''' <summary>
    ''' Makes the form a child of MainForm, so it opens inside the main window, and shows MainForm.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = MainForm
        MainForm.show()
    End Sub
    ''' <summary>
    ''' Set by RandomDirection when a trial starts and read by UpdateGrid when that trial is
    ''' recorded, so each row gets the direction shown for it.
    ''' </summary>
    Dim direction As Short 'Direction required of person is left or right
    Dim FSQTrials As Short 'Total number of trials
    ''' <summary>
    ''' Millisecond timestamp from GetTimeMS taken when the arrow appears; the first-step time is
    ''' measured from it.
    ''' </summary>
    Dim FSQstarttime As Integer 'Start time of test
    Dim startmessage As String
    ''' <summary>
    ''' Trials per direction. RandomDirection uses them to keep opposite sides balanced, and Copy
    ''' Results divides by them.
    ''' </summary>
    Dim leftcount As Short
    Dim rightcount As Short
    Dim backcount As Short
    Dim forecount As Short
    ''' <summary>
    ''' Per-direction sums in seconds: suffix 1 holds first-step times and suffix 2 holds second
    ''' times. Start clears them.
    ''' </summary>
    Dim leftsum1 As Single
    Dim rightsum1 As Single
    Dim backsum1 As Single
    Dim foresum1 As Single
    Dim leftsum2 As Single
    Dim rightsum2 As Single
    Dim backsum2 As Single
    Dim foresum2 As Single
    ''' <summary>
    ''' Averages and ratios are computed only in Copy Results and then reused by WriteToExcel. They
    ''' stay 0 for a side pair without trials.
    ''' </summary>
    Dim leftrightratio1 As Single
    Dim forebackratio1 As Single
    Dim leftavg1 As Single
    Dim rightavg1 As Single
    Dim foreavg1 As Single
    Dim backavg1 As Single
    Dim leftrightratio2 As Single
    Dim forebackratio2 As Single
    Dim leftavg2 As Single
    Dim rightavg2 As Single
    Dim foreavg2 As Single
    Dim backavg2 As Single
    ''' <summary>
    ''' True from Load and cleared once the heading rows are written, so headings appear once per
    ''' form load however many athletes are saved.
    ''' </summary>
    Dim testnew As Boolean
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdCopyResults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyResults.Click
        Dim outstring As String 'Output to clipboard
        outstring = "First Step Quickness Test" & vbCrLf
        outstring = outstring & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & vbCrLf
        outstring = outstring & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     Mass: " & Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf
        outstring = outstring & "Trial" & vbTab & "StepTime" & vbTab & "2nd Time" & vbTab & "Dir" & vbCrLf
        Dim x As Short
        ' Rows are copied in list order, four columns each with a trailing tab.
        For x = 0 To ListViewFirstStep.Items.Count - 1
            outstring = outstring & ListViewFirstStep.Items.Item(x).SubItems(0).Text & vbTab
            outstring = outstring & ListViewFirstStep.Items.Item(x).SubItems(1).Text & vbTab
            outstring = outstring & ListViewFirstStep.Items.Item(x).SubItems(2).Text & vbTab
            outstring = outstring & ListViewFirstStep.Items.Item(x).SubItems(3).Text & vbTab
            outstring = outstring & vbCrLf
        Next x
        'Write summary information
        outstring = outstring & vbCrLf & "SUMMARY" & vbCrLf
        ' These label values are whatever CalculateSummary last wrote; after Reset they are empty.
        outstring = outstring & vbTab & "average first step time   " & vbTab & lblAverageFirstStep.Text & vbCrLf
        outstring = outstring & vbTab & "best first step time          " & vbTab & lblBestFirstStep.Text & vbCrLf
        outstring = outstring & vbTab & "average 2nd step time   " & vbTab & lblAverage2ndTime.Text & vbCrLf
        outstring = outstring & vbTab & "best 2nd time                  " & vbTab & lblBest2ndTime.Text & vbCrLf
        ' Ratios need at least one trial on each side to avoid dividing by zero; Start clears
        ' them, so a side with no trials gives 0. Example: left average 0.45 and right average
        ' 0.50 give 0.90.
        If leftcount >= 1 And rightcount >= 1 Then
            leftavg1 = leftsum1 / leftcount
            leftavg2 = leftsum2 / leftcount
            rightavg1 = rightsum1 / rightcount
            rightavg2 = rightsum2 / rightcount
            leftrightratio1 = leftavg1 / rightavg1
            leftrightratio2 = leftavg2 / rightavg2
            outstring = outstring & vbTab & "1st step left:right ratio   " & vbTab & Format(leftrightratio1, "0.00") & vbCrLf
            outstring = outstring & vbTab & "2nd step left:right ratio   " & vbTab & Format(leftrightratio2, "0.00") & vbCrLf
        End If
        If forecount >= 1 And backcount >= 1 Then
            foreavg1 = foresum1 / forecount
            foreavg2 = foresum2 / forecount
            backavg1 = backsum1 / backcount
            backavg2 = backsum2 / backcount
            forebackratio1 = foreavg1 / backavg1
            forebackratio2 = foreavg2 / backavg2
            outstring = outstring & vbTab & "1st step fore:back ratio   " & vbTab & Format(forebackratio1, "0.00") & vbCrLf
            outstring = outstring & vbTab & "2nd step fore:back ratio   " & vbTab & Format(forebackratio2, "0.00") & vbCrLf
        End If
        outstring = outstring & "   " & vbCrLf
        ' The clipboard is replaced before PasteAndSave runs. WriteToExcel must come after the
        ' ratio blocks above because it writes the averages and ratios they compute.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(outstring)
        PasteAndSave()
        If exceloutput Then
            WriteToExcel()
        End If
        ' The button caption serves as feedback and is not restored in this method.
        cmdCopyResults.Text = "Trial Saved"
        cmdReset.Focus()
    End Sub
    ''' <summary>
    ''' Appends to the first sheet at the shared row counter excelrowoutput and advances the
    ''' counter, so the next save continues below. Example: with the counter at 5 on a new test, the
    ''' title goes to row 6, the headings to row 7 and the data to row 8, and the counter ends at 9.
    ''' </summary>
    Private Sub WriteToExcel()
        Dim cellname As String
        Dim colname As String
        Dim rowname As String
        colname = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        If testnew Then
            excelrowoutput = excelrowoutput + 1
            rowname = Trim(Str(excelrowoutput))
            ExcelObjectOutput.Sheets(1).Range("A" & rowname).Value = "First Step Quickness Testing on " & Format(Today, "Long Date")
            excelrowoutput = excelrowoutput + 1
            rowname = Trim(Str(excelrowoutput))
            ' Bold and italic cover A:Z of the heading row, though the headings fill only A to R.
            ExcelObjectOutput.Sheets(1).Range("A" & rowname & ":Z" & rowname).Font.Bold = True
            ExcelObjectOutput.Sheets(1).Range("A" & rowname).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("B" & rowname).Value = "Mass"
            ExcelObjectOutput.Sheets(1).Range("C" & rowname).Value = "Avg Time1"
            ExcelObjectOutput.Sheets(1).Range("D" & rowname).Value = "Best Time1"
            ExcelObjectOutput.Sheets(1).Range("E" & rowname).Value = "Avg Left1"
            ExcelObjectOutput.Sheets(1).Range("F" & rowname).Value = "Avg Right1" 'Headings for all output
            ExcelObjectOutput.Sheets(1).Range("G" & rowname).Value = "L/R Ratio1"
            ExcelObjectOutput.Sheets(1).Range("H" & rowname).Value = "Avg Fore1"
            ExcelObjectOutput.Sheets(1).Range("I" & rowname).Value = "Avg Back1"
            ExcelObjectOutput.Sheets(1).Range("J" & rowname).Value = "F/B Ratio1"
            ExcelObjectOutput.Sheets(1).Range("K" & rowname).Value = "Avg Time2"
            ExcelObjectOutput.Sheets(1).Range("L" & rowname).Value = "Best Time2"
            ExcelObjectOutput.Sheets(1).Range("M" & rowname).Value = "Avg Left2"
            ExcelObjectOutput.Sheets(1).Range("N" & rowname).Value = "Avg Right2" 'Headings for all output
            ExcelObjectOutput.Sheets(1).Range("O" & rowname).Value = "L/R Ratio2"
            ExcelObjectOutput.Sheets(1).Range("P" & rowname).Value = "Avg Fore2"
            ExcelObjectOutput.Sheets(1).Range("Q" & rowname).Value = "Avg Back2"
            ExcelObjectOutput.Sheets(1).Range("R" & rowname).Value = "F/B Ratio2"
            ExcelObjectOutput.Sheets(1).Range("A" & rowname & ":Z" & rowname).Font.Italic = True
            excelrowoutput = excelrowoutput + 1
            testnew = False
        End If
        ' Columns C, D, K and L copy the label text as shown. The other figures are formatted to
        ' three decimals.
        rowname = Trim(Str(excelrowoutput))
        cellname = "A" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname
        cellname = "B" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(Athlete(CurrentAthlete).Bodymass, "0.00")
        cellname = "C" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = lblAverageFirstStep.Text
        cellname = "D" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = lblBestFirstStep.Text
        cellname = "E" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(leftavg1, "0.000")
        cellname = "F" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(rightavg1, "0.000")
        cellname = "G" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(leftrightratio1, "0.000")
        cellname = "H" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(foreavg1, "0.000")
        cellname = "I" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(backavg1, "0.000")
        cellname = "J" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(forebackratio1, "0.000")
        cellname = "K" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = lblAverage2ndTime.Text
        cellname = "L" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = lblBest2ndTime.Text
        cellname = "M" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(leftavg2, "0.000")
        cellname = "N" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(rightavg2, "0.000")
        cellname = "O" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(leftrightratio2, "0.000")
        cellname = "P" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(foreavg2, "0.000")
        cellname = "Q" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(backavg2, "0.000")
        cellname = "R" & rowname
        ExcelObjectOutput.Sheets(1).Range(cellname).Value = Format(forebackratio2, "0.000")
        excelrowoutput = excelrowoutput + 1
    End Sub
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        lblAverageFirstStep.Text = ""
        lblBestFirstStep.Text = ""
        lblAverage2ndTime.Text = ""
        lblBest2ndTime.Text = ""
        ' ListView.Clear removes the column headers as well as the rows, so SetupList must add
        ' them again.
        ListViewFirstStep.Clear()
        SetupList()
        ' The direction sums and FSQTrials are not cleared here; Start clears them.
        InitialiseCounters()
        cmdStart.Enabled = True
        TimerFSQ.Enabled = False
        cmdStart.Focus()
    End Sub
    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
        ' In demo mode the mouse stands in for the mat switch; the Tick handler checks
        ' frmFSQDisplay.mousestate alongside SwitchStatus.
        If DemoSwitch Then MsgBox("To simulate the switch changes press and release the left mouse button.  When instructed to 'Step onto Mat' press and hold the left mouse button.  When the arrow appears release the mouse button and then press it again briefly.  This will simulate running from the start mat and striking the target mat", MsgBoxStyle.Information, "Demo Mode")
        FSQTrials = 0
        leftcount = 0
        rightcount = 0
        backcount = 0
        forecount = 0
        leftsum1 = 0
        rightsum1 = 0
        backsum1 = 0
        foresum1 = 0
        leftsum2 = 0
        rightsum2 = 0
        backsum2 = 0
        foresum2 = 0
        leftavg1 = 0 : rightavg1 = 0 : leftrightratio1 = 0 : foreavg1 = 0 : backavg1 = 0 : forebackratio1 = 0
        leftavg2 = 0 : rightavg2 = 0 : leftrightratio2 = 0 : foreavg2 = 0 : backavg2 = 0 : forebackratio2 = 0
        ' The list holds this session's trials only, and lasttrialadded counts them from 0 again.
        ListViewFirstStep.Items.Clear()
        lasttrialadded = 0
        InitialiseCounters()
        ' Once the display is shown and the timer is enabled, TimerFSQ_Tick drives the session.
        ' startmessage is what it shows when the athlete is first seen on the mat.
        frmFSQDisplay.Show()
        TimerFSQ.Enabled = True
        TimeRunningButtons()
        startmessage = "Get Ready!!!"
    End Sub
    Public Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
        ' The timer is stopped before the display form closes, so no later tick runs against the
        ' closed display. CalculateSummary then reads the finished list.
        TimerFSQ.Enabled = False
        timerunning = False
        TimeStoppedButtons()
        If PlayTestEndSound = BooleanVariable.True Then TestEndSound()
        frmFSQDisplay.Close()
        CalculateSummary()
        cmdCopyResults.Focus()
    End Sub
    'UPGRADE_WARNING: Event frmFirstStep.Activate may fire when form is initialized.
    Private Sub frmFirstStep_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Activated fires each time the form regains focus, and each time focus returns to Start.
        cmdStart.Focus()
    End Sub
    Private Sub frmFirstStep_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupList()
        TimeStoppedButtons()
        InitialiseCounters()
        TimerFSQ.Enabled = False
        ' Upper bound in milliseconds of the random extra hold that the Tick handler adds to 1000.
        FSQDelay = 3000
        testnew = True
    End Sub
    ''' <summary>
    ''' FSQTrials value of the last row added; UpdateGrid compares against it to add at most one row
    ''' per new trial.
    ''' </summary>
    Dim lasttrialadded As Short
    Private Sub UpdateGrid()
        'Writes results to grid and sets average and best values
        Dim timestr As String 'Time string
        Dim afterstr As String 'Time string
        Dim StrArray(4) As String 'Array holding display text
        Dim newitem As System.Windows.Forms.ListViewItem ' items
        ' First-step time runs from the arrow to timeOFF(1), and the second time runs from
        ' timeOFF(1) to timeON(1). Example: start 10000, off 10450 and on 11100 give 450 and 650
        ' ms, which are passed to FormatToSecs.
        timestr = FormatToSecs((timeOFF(1) - FSQstarttime))
        afterstr = FormatToSecs((timeON(1) - timeOFF(1))) & "  "
        ' Str gives positive numbers a leading space, so the trial column reads " 3".
        StrArray(0) = Str(FSQTrials)
        StrArray(1) = timestr
        StrArray(2) = afterstr
        Select Case direction
            Case DirectionDiscrete.dirLeft
                StrArray(3) = "Left"
                leftcount = leftcount + 1
                ' With Option Strict Off, the formatted string is converted back to Single when
                ' added, so the sums hold the displayed values.
                leftsum1 = leftsum1 + timestr
                leftsum2 = leftsum2 + afterstr
            Case DirectionDiscrete.dirRight
                StrArray(3) = "Right"
                rightcount = rightcount + 1
                rightsum1 = rightsum1 + timestr
                rightsum2 = rightsum2 + afterstr
            Case DirectionDiscrete.dirFore
                StrArray(3) = "Forward"
                forecount = forecount + 1
                foresum1 = foresum1 + timestr
                foresum2 = foresum2 + afterstr
            Case DirectionDiscrete.dirBack
                StrArray(3) = "Backward"
                backcount = backcount + 1
                backsum1 = backsum1 + timestr
                backsum2 = backsum2 + afterstr
        End Select
        newitem = New System.Windows.Forms.ListViewItem(StrArray)
        ' A row is added only when FSQTrials has grown past lasttrialadded (Start sets it to 0). The
        ' direction counts and sums above are updated either way.
        If FSQTrials > lasttrialadded Then ListViewFirstStep.Items.Add(newitem)
        lasttrialadded = FSQTrials
    End Sub
    Sub SetupList()
        'Sets up column headers for ListView
        Dim n As Integer = ListViewFirstStep.Width / 4
        ListViewFirstStep.Columns.Add("Trial No.", n, System.Windows.Forms.HorizontalAlignment.Right)
        ListViewFirstStep.Columns.Add("First Step (s)", n, System.Windows.Forms.HorizontalAlignment.Left)
        ListViewFirstStep.Columns.Add("Second Time(s)", n, System.Windows.Forms.HorizontalAlignment.Left)
        ListViewFirstStep.Columns.Add("Direction", n, System.Windows.Forms.HorizontalAlignment.Left)
    End Sub
    Private Sub TimeRunningButtons()
        'Sets button enable status when timing
        cmdStop.Enabled = True
        cmdStart.Enabled = False
        cmdReset.Enabled = False
        cmdCopyResults.Enabled = False
        cmdClose.Enabled = False
    End Sub
    Private Sub TimeStoppedButtons()
        'Sets button status when timing 
        cmdStop.Enabled = False
        cmdStart.Enabled = True
        cmdReset.Enabled = True
        cmdCopyResults.Enabled = True
        cmdClose.Enabled = True
    End Sub
    Private Sub CalculateSummary()
        Dim x As Short
        Dim avg1 As Single
        Dim avg2 As Single
        Dim bst1 As Single
        Dim bst2 As Single
        avg1 = 0 'Initialise average variable
        avg2 = 0
        bst1 = 999 'Initialise best variable to large number
        bst2 = 999 'Initialise best variable to large number
        ' Times are read back from the list text with Val, so the averages use the displayed
        ' values.
        For x = 0 To ListViewFirstStep.Items.Count - 1 'Add time sto average and look for best time
            avg1 = avg1 + Val(ListViewFirstStep.Items.Item(x).SubItems(1).Text)
            ' The sentinel 999 is replaced by any lower or equal time; with no rows the best
            ' labels show 999.000. Example: rows 0.450 and 0.520 give best 0.450 and average
            ' 0.485.
            If Val(ListViewFirstStep.Items.Item(x).SubItems(1).Text) <= bst1 Then bst1 = Val(ListViewFirstStep.Items.Item(x).SubItems(1).Text)
            avg2 = avg2 + Val(ListViewFirstStep.Items.Item(x).SubItems(2).Text)
            If Val(ListViewFirstStep.Items.Item(x).SubItems(2).Text) <= bst2 Then bst2 = Val(ListViewFirstStep.Items.Item(x).SubItems(2).Text)
        Next x
        ' Averages divide by FSQTrials, which Start makes the row count. With no trials they stay 0.
        If FSQTrials > 0 Then avg1 = avg1 / FSQTrials 'Decipher average
        If FSQTrials > 0 Then avg2 = avg2 / FSQTrials 'Decipher average
        lblAverageFirstStep.Text = Format((avg1), "#0.000") 'Write averages to controls
        lblBestFirstStep.Text = Format((bst1), "#0.000")
        lblAverage2ndTime.Text = Format((avg2), "#0.000")
        lblBest2ndTime.Text = Format((bst2), "#0.000")
    End Sub
    Private Sub RandomDirection()
        Do
            Randomize()
            ' Rnd is below 1, so this yields 1 to 4 with equal chance. The loop repeats until a
            ' pick is accepted.
            direction = Int(4 * Rnd() + 1)
            ' A pick is accepted only if its direction is enabled and its count does not exceed
            ' the opposite side's, unless the opposite side is disabled. Example: left 2 and right
            ' 1, both enabled, rejects left and accepts right.
            If direction = DirectionDiscrete.dirLeft And FSQleft Then
                If leftcount <= rightcount Or Not FSQright Then Exit Do
            ElseIf direction = DirectionDiscrete.dirRight And FSQright Then 
                If rightcount <= leftcount Or Not FSQleft Then Exit Do
            ElseIf direction = DirectionDiscrete.dirFore And FSQforeward Then
                If forecount <= backcount Or Not FSQback Then Exit Do
            ElseIf direction = DirectionDiscrete.dirBack And FSQbackward Then
                If backcount <= forecount Or Not FSQfore Then Exit Do
            End If
        Loop
        ' The accepted direction is shown as an arrow on the display form.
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
    Dim holding As Boolean
    Dim waited As Boolean
    ''' <summary>
    ''' Polling state machine. While not timing, holding marks that the athlete has been seen on the
    ''' mat and a random hold has begun. While timing, waited delays recording by one tick after
    ''' both contacts are seen.
    ''' </summary>
    Private Sub TimerFSQ_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerFSQ.Tick
        ProcessFalseSignals(False)
        If timerunning Then
            'test for signal on
            If countON >= 1 And countOFF >= 2 Then
                ' The first tick that sees these counts only sets waited. The trial is recorded on
                ' the next tick, one 1000 ms interval later.
                If Not waited Then
                    waited = True
                Else
                    ' Clearing timerunning sends the next tick to the waiting branch. holding is
                    ' already False, so the athlete must be seen on the mat again.
                    timerunning = False
                    FSQTrials = FSQTrials + 1
                    UpdateGrid()
                    ' Shown at the next step-on, numbered for the next repetition.
                    startmessage = "Get Ready for Rep " & Str(FSQTrials + 1)
                    ' Reaching targetnumber ends the session through the same path as clicking
                    ' Stop.
                    If FSQTrials = targetnumber Then cmdStop_Click(cmdStop, New System.EventArgs())
                End If
            End If
        Else
            If Not holding Then
                ' With the athlete off the mat, the prompt carries the previous trial's times.
                If Not SwitchStatus() And Not frmFSQDisplay.mousestate Then
                    frmFSQDisplay.Message(StepOnMessage)
                Else
                    frmFSQDisplay.Message((startmessage))
                    ' With FSQDelay 3000 the next tick comes after 1001 to 4000 ms. That random
                    ' hold is the wait before the arrow appears.
                    TimerFSQ.Interval = 1000 + Int(FSQDelay * Rnd() + 1)
                    holding = True
                End If
            Else
                ' Leaving the mat during the hold is a false start. Clearing holding sends the next
                ' tick back to waiting for step-on.
                If Not SwitchStatus() And Not frmFSQDisplay.mousestate Then
                    frmFSQDisplay.Message("False Start" & vbCrLf & "Step onto mat or into light beam")
                    holding = False
                Else
                    ' The athlete stayed on the mat through the hold, so the trial starts: the
                    ' start time fills slot 0 of the ON buffers, the arrow is shown and the
                    ' interval returns to 1000 ms.
                    InitialiseCounters()
                    starttime = GetTimeMS()
                    ctON = 0
                    tmON(ctON) = starttime
                    timeON(ctON) = tmON(ctON)
                    countON = ctON
                    FSQstarttime = starttime
                    RandomDirection()
                    timerunning = True
                    holding = False
                    waited = False
                    TimerFSQ.Interval = 1000
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The previous trial is read from row FSQTrials - 1, which relies on each trial having added
    ''' exactly one row since Start. With no trials, only the instruction is returned.
    ''' </summary>
    Private Function StepOnMessage() As String
        Dim message As String
        message = ""
        If FSQTrials >= 1 Then
            message = "Step Time: "
            message = message & ListViewFirstStep.Items(FSQTrials - 1).SubItems(1).Text & vbCrLf
            message = message & "2nd Time: " & ListViewFirstStep.Items(FSQTrials - 1).SubItems(2).Text & vbCrLf
        End If
        message = message & "Step onto mat or into light beam"
        StepOnMessage = message
    End Function
End Class
