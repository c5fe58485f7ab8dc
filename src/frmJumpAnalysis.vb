' Runs a timed jump test on a form. A timer samples take-off and landing counts and times held
' outside this form, turns them into per-jump flight, contact, flight/contact ratio, height and
' power, and shows running totals and averages. The start button resets the list, counters and
' totals and enables the timer. Each tick recomputes every completed jump from the raw event
' times, adds a list row only for a new jump, and sends target feedback once per new jump. The
' test ends after one jump, when a set time expires, or at a target jump count; Save copies the
' results to the clipboard and can also write a summary row to a worksheet.
Option Strict Off
Option Explicit On

Friend Class frmJumpAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lastjumpcount decides whether a tick adds a new list row, and lastlcount decides whether it
    ''' sends feedback. Both hold the highest jump number already handled and are reset to 0 in
    ''' cmdStart_Click.
    ''' </summary>
    Private lastlcount, lastjumpcount As Short
    ''' <summary>
    ''' Per-jump results indexed from 1 to the latest jump number, so index 0 is never used. A tick
    ''' can recompute earlier slots, so the summary loop always reads the whole range 1..lastcount.
    ''' </summary>
    Private jumpheight(1000), flight(1000), contact(1000), power(1000), ratio(1000) As Single
    ''' <summary>
    ''' jumpstarttime is the timeGetTime reading, in milliseconds, taken at Start. timeremaining is
    ''' the time left in the timed test, measured from that reading.
    ''' </summary>
    Dim timeremaining, jumpstarttime As Integer
    ''' <summary>
    ''' True only from form load until the first worksheet write, so each opening of the form puts
    ''' one header row above its results.
    ''' </summary>
    Dim jumpnew As Boolean
    ''' <summary>
    ''' Summed and divided in TimerJump_Tick and read by WriteToExcel; it is reset to 0 at the start
    ''' of each tick's summary that has a jump, so the tick that ends the test keeps it.
    ''' </summary>
    Dim avgflight As Single
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click
        ' Builds the report as one tab-separated text block: a header, the summary boxes, then one
        ' line per list row.
        Dim outstring As String = ""
        outstring = "Jump Analysis" & vbCrLf
        'make string and write to clipboard.
        outstring = outstring & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & vbCrLf
        outstring = outstring & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     Mass: " & Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf
        'general summary analysis
        outstring = outstring & "total work = " & txtTotalWork.Text & vbCrLf
        outstring = outstring & "average absolute power = " & txtAverageAbsPower.Text & vbCrLf
        outstring = outstring & "average relative power = " & txtAverageRelPower.Text & vbCrLf
        outstring = outstring & "average contact time = " & TextAvgContact.Text & vbCrLf & vbCrLf
        'write out detailed results by iterating through listbox
        outstring = outstring & "Jump" & vbTab & "Flight" & vbTab & "Contact" & vbTab & "Ratio" & vbTab & "Height" & vbTab & "Power" & vbTab & "RelPow" & vbCrLf
        Dim row As Short
        ' Reads back the displayed list text rather than the arrays, so the copied numbers match
        ' the on-screen formatting. Each line ends in a trailing tab after SubItems 6.
        For row = 0 To ListViewJumpAnalysis.Items.Count - 1
            outstring = outstring & ListViewJumpAnalysis.Items(row).SubItems(0).Text & vbTab
            outstring = outstring & ListViewJumpAnalysis.Items(row).SubItems(1).Text & vbTab
            outstring = outstring & ListViewJumpAnalysis.Items(row).SubItems(2).Text & vbTab
            outstring = outstring & ListViewJumpAnalysis.Items(row).SubItems(3).Text & vbTab
            outstring = outstring & ListViewJumpAnalysis.Items(row).SubItems(4).Text & vbTab
            outstring = outstring & ListViewJumpAnalysis.Items(row).SubItems(5).Text & vbTab
            outstring = outstring & ListViewJumpAnalysis.Items(row).SubItems(6).Text & vbTab
            outstring = outstring & vbCrLf
        Next
        outstring = outstring & vbCrLf & vbCrLf
        ' The clipboard is cleared and filled before PasteAndSave is called. The button caption
        ' then confirms the save.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(outstring)
        PasteAndSave()
        cmdCopy.Text = "Trial Saved"
        If exceloutput Then WriteToExcel()
        cmdStart.Focus()
    End Sub


    Private Sub WriteToExcel()
        Dim thiscolumn As String
        Dim alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim thisrow As String
        ' On the first write after load, excelrowoutput is bumped twice before the bold, italic
        ' header row. For example, if excelrowoutput is 5, the header goes on row 7 and the data
        ' on row 8, and excelrowoutput ends at 9, ready for the next trial's row.
        If jumpnew Then
            excelrowoutput += 1
            thisrow = Trim(Str(excelrowoutput))
            excelrowoutput += 1
            thisrow = Trim(Str(excelrowoutput))
            ExcelObjectOutput.Sheets(1).Range("A" & thisrow & ":Z" & thisrow).Font.Bold = True
            ExcelObjectOutput.Sheets(1).Range("A" & thisrow).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("B" & thisrow).Value = "Mass"
            ExcelObjectOutput.Sheets(1).Range("C" & thisrow).Value = "BestHeight"
            ExcelObjectOutput.Sheets(1).Range("D" & thisrow).Value = "PeakFltCon"
            ExcelObjectOutput.Sheets(1).Range("E" & thisrow).Value = "TotalWork"
            ExcelObjectOutput.Sheets(1).Range("F" & thisrow).Value = "AvgAbsPower"
            ExcelObjectOutput.Sheets(1).Range("G" & thisrow).Value = "AvgRelPower"
            ExcelObjectOutput.Sheets(1).Range("H" & thisrow).Value = "AvgConTime"
            ExcelObjectOutput.Sheets(1).Range("I" & thisrow).Value = "AvgFltTime"
            ExcelObjectOutput.Sheets(1).Range("A" & thisrow & ":Z" & thisrow).Font.Italic = True
            excelrowoutput += 1
            jumpnew = False
        End If
        ' Writes one summary row, mostly as the text already shown in the form's boxes. Mass is
        ' formatted to two decimals and avgflight is rounded to a whole number.
        thisrow = Trim(Str(excelrowoutput))
        thiscolumn = "A" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname
        thiscolumn = "B" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = Format(Athlete(CurrentAthlete).Bodymass, "0.00")
        thiscolumn = "C" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = TextMaxHeight.Text
        thiscolumn = "D" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = TextMaxFltCon.Text
        thiscolumn = "E" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = txtTotalWork.Text
        thiscolumn = "F" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = txtAverageAbsPower.Text
        thiscolumn = "G" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = txtAverageRelPower.Text
        thiscolumn = "H" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = TextAvgContact.Text
        thiscolumn = "I" & thisrow
        ExcelObjectOutput.Sheets(1).Range(thiscolumn).Value = Format(avgflight, "0")
        excelrowoutput += 1
    End Sub
    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
        ' Testing is refused while body mass is 0, because relative power and work both depend on
        ' it. This also keeps the later divisions by mass from dividing by zero.
        If Athlete(CurrentAthlete).Bodymass = 0 Then
            MsgBox("subject name and mass must be entered prior to jump testing", MsgBoxStyle.OkOnly, "Subject mass required")
        Else
            currentlytiming = True
            ' ListView.Clear removes both the rows and the column headers, so SetupListView must
            ' run again straight after it.
            ListViewJumpAnalysis.Clear()
            SetupListView()
            StartedButtons()
            Call frmTimer.ClearTimingData()
            ' Setting both high-water marks to 0 lets the first jump of the new test add a list
            ' row and trigger feedback.
            lastjumpcount = 0
            lastlcount = 0
            TextMaxHeight.Text = ""
            TextMaxFltCon.Text = ""
            txtTotalWork.Text = ""
            txtAverageAbsPower.Text = ""
            txtAverageRelPower.Text = ""
            TextAvgContact.Text = ""
            TextJump.Text = ""
            ' The timed test measures its remaining time from this reading, so it must be taken
            ' just before the timer starts ticking.
            jumpstarttime = timeGetTime
            TimerJump.Enabled = True
        End If
    End Sub

    Private Sub frmJumpAnalysis_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Each time the form is activated, the Start button is enabled again and gets focus.
        StoppedButtons()
        cmdStart.Focus()
    End Sub
    Private Sub frmJumpAnalysis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call InitialiseCounters()
        TimerJump.Enabled = False

        ' JumpTest picks the mode (1 single jump, 2 target time, 3 target number) and is read
        ' again on every tick. Only mode 2 opens the remaining-time display.
        Select Case JumpTest
            Case 1
                Me.Text = Me.Text & " - single jump"
            Case 2
                frmTimeDisplay.Show()
                Me.Text = Me.Text & " - jump for target time"
                checktargettime(10)
            Case 3
                Me.Text = Me.Text & " - jump for target number"
        End Select

        Call SetupListView()
        Call InitialiseCounters()
        ' Makes the first WriteToExcel after this load write a header row.
        jumpnew = True
    End Sub

    Private Sub frmJumpAnalysis_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The timer is stopped first so no tick touches the form's controls after it closes. The
        ' time display opened in Load for mode 2 is closed with it.
        TimerJump.Enabled = False
        If JumpTest = 2 Then frmTimeDisplay.Close()
        FormFeedback.Hide()

    End Sub


    Private Sub OptionAbsPower_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionAbsPower.CheckedChanged

        ' Every option button handler follows the same pattern: when the button is checked, it
        ' sets the target label's unit and shows the feedback window, and the no-feedback button
        ' hides it. The matching comparison is done per jump in TimerJump_Tick.
        If eventSender.Checked Then
            LabelTarget.Text = "target (W)"
            FormFeedback.Show()
        End If

    End Sub

    Private Sub OptionContact_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionContact.CheckedChanged

        If eventSender.Checked Then
            LabelTarget.Text = "target (ms)"
            FormFeedback.Show()
        End If


    End Sub

    Private Sub OptionFlight_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionFlight.CheckedChanged

        If eventSender.Checked Then
            LabelTarget.Text = "target (ms)"
            FormFeedback.Show()
        End If


    End Sub

    Private Sub OptionJumpHeight_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionJumpHeight.CheckedChanged

        If eventSender.Checked Then
            ' The height target uses the display units. The work sum in TimerJump_Tick converts
            ' inch heights to metres.
            If UNITS = METRIC Then
                LabelTarget.Text = "target (m)"
            Else
                LabelTarget.Text = "target (in)"
            End If
            FormFeedback.Show()
        End If


    End Sub

    Private Sub OptionNoFeedback_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionNoFeedback.CheckedChanged

        If eventSender.Checked Then
            LabelTarget.Text = "target"
            FormFeedback.Hide()
        End If


    End Sub

    Private Sub OptionRatio_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionRatio.CheckedChanged

        If eventSender.Checked Then
            LabelTarget.Text = "target (ratio)"
            FormFeedback.Show()
        End If


    End Sub

    Private Sub OptionRelPower_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionRelPower.CheckedChanged
        If eventSender.Checked Then
            LabelTarget.Text = "target (W/kg)"
            FormFeedback.Show()
        End If
    End Sub
    Private Sub TimerJump_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerJump.Tick
        ' lastcount is a local, so every tick starts it at 0. It is set only when the current
        ' counts form a completed jump; otherwise the summary block and feedback are skipped for
        ' that tick.
        Dim i, lastcount As Short
        Dim tempitem(7) As String
        Dim avgcon, sumpower, avgabsPower, avgrelPower, sumfltcon, totalwork, maxheight, maxratio As Single
        Dim lv As ListViewItem
        Dim endtest As Boolean

        ' Called before the counters are read, so each tick works on counts that have already been
        ' through false-signal handling.
        ProcessFalseSignals(False)

        endtest = False

        ' Once countON reaches 999, no calculation runs and endtest stays False, so this tick
        ' cannot end the test.
        If countON < 999 Then
            Select Case JumpTest
                ' Single jump. Which of timeON(1) and timeOFF(1) is larger shows whether the
                ' subject started on the mat (take-off first) or off it (landing first).
                Case 1
                    'single jump test
                    If countON = 1 And countOFF >= 1 And timeON(1) > timeOFF(1) Then
                        ' Started on the mat and landed once. If the flight is no longer than
                        ' FalseSignalDelay, the counters are reset and the tick returns, so the
                        ' test keeps waiting for a real jump.
                        If (timeON(1) - timeOFF(1)) <= FalseSignalDelay Then
                            Call InitialiseCounters()
                            Exit Sub
                        End If

                        'test finished so stop timing
                        TimerJump.Enabled = False
                        'remains false because this was completed flight then contact
                        'count=1 is registered ON

                        'if we get here then do calculations for flight and contact etc.
                        flight(1) = timeON(1) - timeOFF(1)
                        ' Flight times are held in milliseconds and divided by 1000 for the height
                        ' and power functions. Contact is 0 here because the first event was a
                        ' take-off, so ratio is set to 0 rather than divided by zero.
                        jumpheight(1) = FlightToHeight(flight(1) / 1000)
                        contact(1) = 0
                        power(1) = JumpPower(jumpheight(1), (contact(1) / 1000))
                        ratio(1) = 0

                        'jump count registered in final screen display 
                        lastcount = 1
                        endtest = True
                    End If

                    ' Started off the mat: landing, take-off, landing. For example,
                    ' timeON(1)=1000, timeOFF(1)=1250 and timeON(2)=1750 give contact 250 ms,
                    ' flight 500 ms and ratio 2.0.
                    If countON = 2 And countOFF >= 1 And timeON(1) < timeOFF(1) Then
                        'test finished so stop timing
                        TimerJump.Enabled = False
                        'the condition when we actually are expecting this loop in an earlier iteration 
                        'then jump there has been a flight and now contact so calculate contact.
                        'remains false because this was completed flight then contact

                        flight(1) = timeON(2) - timeOFF(1)
                        jumpheight(1) = FlightToHeight(flight(1) / 1000)
                        contact(1) = timeOFF(1) - timeON(1)
                        power(1) = JumpPower(jumpheight(1), (contact(1) / 1000))
                        ratio(1) = flight(1) / contact(1)

                        'jump count registered in final screen display 
                        lastcount = 1
                        endtest = True
                    End If

                ' Timed test. Every completed jump is recomputed from the event times on every
                ' tick until the time runs out, and the test ends only through the time check
                ' below.
                Case 2
                    'timed test
                    'from the current count it's already available to calculate contact 
                    'if we started in timed test with contact.
                    'keep this out of the endtest loop structure here because countON is counting the landings 
                    'whereas current jump number is a jump number and takeoffs = landings
                    If timeON(1) > timeOFF(1) Then
                        ' Started on the mat, so jump n runs from take-off n to landing n and is
                        ' complete when countON equals countOFF. Jump 1 has no contact before it,
                        ' so its contact and ratio are 0.
                        If countON = 1 And countOFF = 1 Then 'first landing
                            lastcount = 1
                            flight(lastcount) = timeON(lastcount) - timeOFF(lastcount)
                            jumpheight(lastcount) = FlightToHeight(flight(lastcount) / 1000)
                            contact(lastcount) = 0
                            power(lastcount) = JumpPower(jumpheight(lastcount), (contact(lastcount) / 1000))
                            ratio(lastcount) = 0
                        End If
                        ' For later jumps, contact runs from the previous landing to this
                        ' take-off. For example, timeON(1)=1600, timeOFF(2)=2000 and
                        ' timeON(2)=2450 give jump 2 a contact of 400 ms and a flight of 450 ms.
                        ' While the subject is in the air (countOFF > countON), no branch matches.
                        If countON >= 2 And countON = countOFF Then 'next landing
                            If lastcount <> countON Then
                                lastcount = countON
                                flight(lastcount) = timeON(lastcount) - timeOFF(lastcount)
                                jumpheight(lastcount) = FlightToHeight(flight(lastcount) / 1000)
                                contact(lastcount) = timeOFF(lastcount) - timeON(lastcount - 1)
                                power(lastcount) = JumpPower(jumpheight(lastcount), (contact(lastcount) / 1000))
                                ratio(lastcount) = flight(lastcount) / contact(lastcount)
                            End If
                        End If
                    End If

                    ''NOW THE FLIGHT IS COMING FROM A WHICH JUMP WAS LANDED ON 
                    ''THUS CALCULATIONS SHOULD BE LESS BY ONE FOR TIMED JUMP 
                    ''THIS ALSO CALCULATES FLIGHTS>1 IN TIMED JUMP 

                    If timeON(1) < timeOFF(1) Then
                        ' Started off the mat, so jump n runs from landing n through take-off n to
                        ' landing n+1. It is complete only once countON is one ahead of countOFF,
                        ' and that is why lastcount is countON - 1.
                        If countON = 2 And countOFF = 1 Then 'first contact
                            lastcount = 1
                            flight(lastcount) = timeON(lastcount + 1) - timeOFF(lastcount)
                            jumpheight(lastcount) = FlightToHeight(flight(lastcount) / 1000)
                            contact(lastcount) = timeOFF(lastcount) - timeON(lastcount)
                            ratio(lastcount) = flight(lastcount) / contact(lastcount)
                            power(lastcount) = JumpPower(jumpheight(lastcount), (contact(lastcount) / 1000))
                        End If
                        ' Same formula for later jumps. For example, countON=4 and countOFF=3
                        ' compute jump 3 from timeON(3), timeOFF(3) and timeON(4).
                        If countON > 2 And countON > countOFF Then 'next contact
                            lastcount = countON - 1
                            flight(lastcount) = timeON(lastcount + 1) - timeOFF(lastcount)
                            jumpheight(lastcount) = FlightToHeight(flight(lastcount) / 1000)
                            contact(lastcount) = timeOFF(lastcount) - timeON(lastcount)
                            power(lastcount) = JumpPower(jumpheight(lastcount), (contact(lastcount) / 1000))
                            ratio(lastcount) = flight(lastcount) / contact(lastcount)
                        End If
                    End If

                    'now look to process time and end test when necessary 
                    timeremaining = (targettime * 1000) - (timeGetTime() - jumpstarttime)
                    ' targettime is in seconds and timeGetTime is in milliseconds. For example, a
                    ' 30 s target with 12,500 ms elapsed leaves 17,500 ms. The summary below still
                    ' runs on the tick that ends the test.
                    If timeremaining > 0 Then 'test period has not expired
                        frmTimeDisplay.lblTimeRemaining.Text = FormatTime(timeremaining)
                    Else
                        frmTimeDisplay.lblTimeRemaining.Text = FormatTime(0)
                        'calculations are complete so end the test 
                        endtest = True
                    End If

                ' Target number test. It uses the same per-jump formulas as the timed test, but
                ' the end is set by the number of completed jumps instead of the clock.
                Case 3
                    ''MODIFIED STRUCTURE FOR TARGET NUMBER OF JUMPS 
                    ''BUT ONLY DOES PER JUMP STATISTICS NOT TOTALS
                    If timeON(1) > timeOFF(1) Then
                        If countON = 1 And countOFF = 1 Then
                            lastcount = 1
                            flight(lastcount) = timeON(lastcount) - timeOFF(lastcount)
                            jumpheight(lastcount) = FlightToHeight(flight(lastcount) / 1000)
                            contact(lastcount) = 0
                            power(lastcount) = JumpPower(jumpheight(lastcount), (contact(lastcount) / 1000))
                            ratio(lastcount) = 0
                        End If
                        If countON >= 2 And countON = countOFF Then
                            If lastcount <> countON Then
                                lastcount = countON
                                flight(lastcount) = timeON(lastcount) - timeOFF(lastcount)
                                jumpheight(lastcount) = FlightToHeight(flight(lastcount) / 1000)
                                contact(lastcount) = timeOFF(lastcount) - timeON(lastcount - 1)
                                power(lastcount) = JumpPower(jumpheight(lastcount), (contact(lastcount) / 1000))
                                ratio(lastcount) = flight(lastcount) / contact(lastcount)
                            End If
                        End If
                    End If
                    If timeON(1) < timeOFF(1) Then
                        If countON = 2 And countOFF = 1 Then
                            lastcount = 1
                            flight(lastcount) = timeON(lastcount + 1) - timeOFF(lastcount)
                            jumpheight(lastcount) = FlightToHeight(flight(lastcount) / 1000)
                            contact(lastcount) = timeOFF(lastcount) - timeON(lastcount)
                            ratio(lastcount) = flight(lastcount) / contact(lastcount)
                            power(lastcount) = JumpPower(jumpheight(lastcount), (contact(lastcount) / 1000))
                        End If
                        If countON > 2 And countON > countOFF Then
                            lastcount = countON - 1
                            flight(lastcount) = timeON(lastcount + 1) - timeOFF(lastcount)
                            jumpheight(lastcount) = FlightToHeight(flight(lastcount) / 1000)
                            contact(lastcount) = timeOFF(lastcount) - timeON(lastcount)
                            power(lastcount) = JumpPower(jumpheight(lastcount), (contact(lastcount) / 1000))
                            ratio(lastcount) = flight(lastcount) / contact(lastcount)
                        End If
                    End If

                    ' The test stops as soon as the completed jump count reaches targetnumber, for
                    ' example on jump 10 when the target is 10.
                    If lastcount >= targetnumber Then endtest = True

            End Select 'end test choice case


            'this section is triggered when the variable LASTCOUNT changes .. 
            'works in contact and timed tests even though in the timed test ..
            'the current jump count is different (countON + 1) due to the 
            'time delay between landing and rising takeoff 


            'summary calcs
            totalwork = 0
            ' All totals are rebuilt from scratch over jumps 1..lastcount on every tick where a
            ' jump is complete, so recomputed earlier jumps are reflected.
            sumpower = 0
            sumfltcon = 0
            maxheight = 0
            maxratio = 0
            avgcon = 0
            ' avgflight is a field and is only reset when there is a jump to sum. On a tick with
            ' no completed jump, it keeps the average from the last summary.
            If lastcount > 0 Then avgflight = 0
            For i = 1 To lastcount
                avgflight = avgflight + flight(i)
                avgcon = avgcon + contact(i)
                'calculate sum totals
                If UNITS = METRIC Then
                    ' Work per jump is body mass times 9.81 m/s² times jump height. For example,
                    ' 70 kg and 0.40 m give about 274.7 J.
                    totalwork = totalwork + jumpheight(i) * 9.81 * (Athlete(CurrentAthlete).Bodymass)
                    sumpower = sumpower + power(i)
                Else 'USA convert measurements
                    ' Imperial heights are in inches and are converted to metres (×2.54/100)
                    ' before the same mass × 9.81 × height product is taken.
                    totalwork = totalwork + ((jumpheight(i) * 2.54 / 100) * 9.81 * (Athlete(CurrentAthlete).Bodymass))
                    sumpower = sumpower + power(i)
                End If

                ' Using >= means that when several jumps tie, the later one becomes the maximum.
                If jumpheight(i) >= maxheight Then maxheight = jumpheight(i)
                If ratio(i) >= maxratio Then maxratio = ratio(i)
            Next i


            ' Builds a row for the latest jump from its array values. It is added to the list only
            ' when the jump number has moved past lastjumpcount, so repeated ticks for the same
            ' jump do not duplicate rows.
            If lastcount > 0 Then

                tempitem(0) = Str(lastcount)
                tempitem(1) = Format(flight(lastcount), "00")
                tempitem(2) = Format(contact(lastcount), "00")
                tempitem(3) = Format(ratio(lastcount), "0.000")
                tempitem(4) = Format(jumpheight(lastcount), "0.000")
                tempitem(5) = Format(power(lastcount), "00")
                ' The relative power column is filled only when mass is positive; otherwise that
                ' cell is left empty.
                If Athlete(CurrentAthlete).Bodymass > 0.0# Then
                    tempitem(6) = Format(power(lastcount) / (Athlete(CurrentAthlete).Bodymass), "0.00")
                End If

                lv = New ListViewItem(tempitem)
                'update LISTVIEW only when new count added 
                If lastcount > lastjumpcount Then ListViewJumpAnalysis.Items.Add(lv)
                lastjumpcount = lastcount

                ' Averages divide the running sums by the number of completed jumps. Relative
                ' power divides by body mass as well, so 3,000 W summed over 2 jumps at 75 kg
                ' gives 20.00 W/kg.
                avgflight = avgflight / lastcount
                avgabsPower = sumpower / lastcount
                avgrelPower = sumpower / Athlete(CurrentAthlete).Bodymass / lastcount

                txtAverageAbsPower.Text = Format(avgabsPower, "0.0")
                txtAverageRelPower.Text = Format(avgrelPower, "0.00")
                txtTotalWork.Text = Format(totalwork, "00.00")
                TextMaxHeight.Text = Format(maxheight, "0.000")
                TextMaxFltCon.Text = Format(maxratio, "0.000")
                TextJump.Text = Format(lastcount, "0")
                ' If the first jump had no contact (the test started on the mat), it is left out
                ' of the contact average. For example, contacts of 0, 300 and 340 ms give 640 / 2
                ' = 320. With only that one jump, the box keeps its previous text.
                If contact(1) <> 0 Then
                    TextAvgContact.Text = Format(avgcon / lastcount, "0")
                Else
                    If lastcount > 1 Then
                        TextAvgContact.Text = Format(avgcon / (lastcount - 1), "0")
                    End If
                End If


                ' Feedback is sent once per newly completed jump. For every option except contact,
                ' a value above the target counts as a success. The GoTo skips all comparisons but
                ' still reaches the end-of-test handling.
                If lastcount > lastlcount Then
                    lastlcount = lastcount
                    If OptionNoFeedback.Checked Then GoTo TestEnd
                    If OptionFlight.Checked = True Then
                        ' Val turns the target text into a number, and empty or non-numeric text
                        ' reads as 0, so the comparison then runs against zero.
                        If flight(lastcount) > Val(TextTarget.Text) Then
                            FormFeedback.Feedback(True, flight(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        Else
                            FormFeedback.Feedback(False, flight(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        End If
                    End If
                    If OptionContact.Checked Then
                        ' Contact is the only measure where a value below the target counts as a
                        ' success, because a shorter ground contact is treated as better.
                        If contact(lastcount) < Val(TextTarget.Text) Then
                            FormFeedback.Feedback(True, contact(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        Else
                            FormFeedback.Feedback(False, contact(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        End If
                    End If
                    If OptionRatio.Checked Then
                        If ratio(lastcount) > Val(TextTarget.Text) Then
                            FormFeedback.Feedback(True, ratio(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        Else
                            FormFeedback.Feedback(False, ratio(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        End If
                    End If

                    If OptionJumpHeight.Checked Then
                        If jumpheight(lastcount) > Val(TextTarget.Text) Then
                            FormFeedback.Feedback(True, jumpheight(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        Else
                            FormFeedback.Feedback(False, jumpheight(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        End If
                    End If

                    If OptionAbsPower.Checked Then
                        If power(lastcount) > Val(TextTarget.Text) Then
                            FormFeedback.Feedback(True, power(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        Else
                            FormFeedback.Feedback(False, power(lastcount), Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        End If
                    End If

                    If OptionRelPower.Checked Then
                        ' Relative power is compared after dividing the latest jump's power by
                        ' body mass, so the target is read as W/kg, as its label shows.
                        If power(lastcount) / (Athlete(CurrentAthlete).Bodymass) > Val(TextTarget.Text) Then
                            FormFeedback.Feedback(True, power(lastcount) / Athlete(CurrentAthlete).Bodymass, Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        Else
                            FormFeedback.Feedback(False, power(lastcount) / Athlete(CurrentAthlete).Bodymass, Val(TextTarget.Text), CheckPercentageFeedback.CheckState)
                        End If
                    End If
                End If
            End If
        End If 'countON<999

TestEnd:
        ' Reached both by falling through and through the no-feedback GoTo. When the test has
        ' ended, it stops the timer, plays the end sound and re-enables the buttons.
        If endtest Then
            TimerJump.Enabled = False
            TestEndSound()
            StoppedButtons()
            currentlytiming = False
        End If

    End Sub

    ''' <summary>
    ''' Adds the seven column headers in the same order as the row items built in TimerJump_Tick and
    ''' the columns read back in cmdCopy_Click. Each column gets a seventh of the list width, so a
    ''' 700-pixel list gives 100-pixel columns.
    ''' </summary>
    Private Sub SetupListView()
        ' Add column headers.  gets a new column section within the ColumnHeaders collection of the ListView
        Dim width As Integer = ListViewJumpAnalysis.Width / 7

        ListViewJumpAnalysis.Columns.Add("Jump No.", width, HorizontalAlignment.Right)
        ListViewJumpAnalysis.Columns.Add("Flight", width, HorizontalAlignment.Left)
        ListViewJumpAnalysis.Columns.Add("Contact", width, HorizontalAlignment.Left)
        ListViewJumpAnalysis.Columns.Add("Flt/Con", width, HorizontalAlignment.Left)
        ListViewJumpAnalysis.Columns.Add("Height", width, HorizontalAlignment.Left)
        ListViewJumpAnalysis.Columns.Add("Power", width, HorizontalAlignment.Left)
        ListViewJumpAnalysis.Columns.Add("RelPow", width, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' While a test is running, Start is disabled so a second start cannot reset the counters
    ''' mid-test. Save is enabled, and its caption is reset from any earlier "Trial Saved".
    ''' </summary>
    Private Sub StartedButtons()
        cmdStart.Enabled = False
        cmdCopy.Enabled = True
        cmdCopy.Focus()
        cmdCopy.Text = "Save Trial"
    End Sub

    Private Sub StoppedButtons()

        ' Buttons are only changed while the form is visible. This applies both to the call from
        ' Activated and to the call at the end of a test.
        If Me.Visible Then
            cmdStart.Enabled = True
            cmdCopy.Enabled = True
            cmdCopy.Focus()
        End If

    End Sub
End Class
