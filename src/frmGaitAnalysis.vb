' Runs a timed gait test on a foot-contact mat and reports the average contact and flight times
' and their ratios for each foot. Start zeroes the averages and enables TimerGait. Each tick calls
' ProcessFalseSignals, then rebuilds the per-foot totals from the timeON/timeOFF lists whenever
' every recorded contact has ended, and counts down the target time on frmTimeDisplay. When time
' runs out the timer stops and Copy is enabled. Copy puts a text report on the clipboard, calls
' PasteAndSave, and can add a row to a worksheet whose header block is written once per form load
' through testnew.
Option Strict Off
Option Explicit On
Friend Class frmGaitAnalysis
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Milliseconds left in the test, recomputed on every tick once the first contact is recorded.
	''' </summary>
	Dim timeremaining As Integer
	''' <summary>
	''' The four per-foot averages in ms are kept between ticks, so if a summation leaves any count
	''' at zero, the labels show the previous values (or zero after Start).
	''' </summary>
	Dim leftcontact As Single
	Dim rightcontact As Single
	Dim leftflight As Single
	Dim rightflight As Single
	''' <summary>
	''' Strike and flight counts per side (l/r, f/c); each summation resets them to zero before
	''' rebuilding them.
	''' </summary>
	Dim lfcount, rfcount, lccount, rccount As Short
	''' <summary>
	''' Summed milliseconds per side, paired with the counts above to give the averages.
	''' </summary>
	Dim lftime, rftime, lctime, rctime As Integer
	Dim GaitStarttime As Integer
    ''' <summary>
    ''' True from Load until the first worksheet write, so the title and header rows are written
    ''' once per form load.
    ''' </summary>
    Dim testnew As Boolean

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click

        Dim copystring As String
        copystring = "Gait Analysis" & vbCrLf
        copystring = copystring & "Date: " & Format$(Today, "Long Date") & " Time: " & Format$(TimeOfDay, "Medium Time") & vbCrLf
        copystring = copystring & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     Mass: " & Format$(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf
        copystring = copystring & "Test duration (secs):" & Str$(targettime) & vbCrLf
        copystring = copystring & vbTab & "Right" & vbTab & "Left" & vbCrLf
        ' The strike counts come from the fields, while every timing figure is copied from the
        ' label text, so the report matches what is on screen.
        copystring = copystring & "Foot strike count" & vbTab & Str(rccount) & vbTab & Str(lccount) & vbCrLf
        copystring = copystring & "flight (ms)" & vbTab & lblRightFlight.Text & vbTab & lblLeftFlight.Text & vbCrLf
        copystring = copystring & "contact (ms)" & vbTab & lblRightContact.Text & vbTab & lblLeftContact.Text & vbCrLf
        copystring = copystring & vbCrLf & "Ratios" & vbCrLf
        copystring = copystring & "flight:contact" & vbTab & lblRightFC.Text & vbTab & lblLeftFC.Text & vbCrLf
        copystring = copystring & vbCrLf & "Left to Right Flight = " & lblLRFlight.Text & vbCrLf
        copystring = copystring & "Left to Right Contact = " & lblLRContact.Text & vbCrLf
        copystring = copystring & "   " & vbCrLf

        ' The clipboard is filled before PasteAndSave is called, and the worksheet row is written
        ' after it.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(copystring)
        PasteAndSave()
        If exceloutput = True Then WriteToExcel()
        cmdCopy.Text = "Trial Saved"
        cmdReset.Focus()

    End Sub
    Private Sub WriteToExcel()
        Dim rangereference As String
        Dim excelcolumns As String
        Dim rownumber As String
        excelcolumns = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        ' Example: with excelrowoutput at 0, the title goes to row 1, the headers to row 2, the
        ' data to row 3, and the counter finishes at 4.
        If testnew = True Then
            excelrowoutput = excelrowoutput + 1
            rownumber = Trim(Str$(excelrowoutput))
            ExcelObjectOutput.Sheets(1).Range("A" & rownumber).Value = "Gait Analysis on " & Format(Today, "Long Date")
            excelrowoutput = excelrowoutput + 1
            rownumber = Trim(Str$(excelrowoutput))
            ExcelObjectOutput.Sheets(1).Range("A" & rownumber & ":Z" & rownumber).Font.Bold = True
            ExcelObjectOutput.Sheets(1).Range("A" & rownumber).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("B" & rownumber).Value = "Mass"
            ExcelObjectOutput.Sheets(1).Range("C" & rownumber).Value = "Target Time"
            ExcelObjectOutput.Sheets(1).Range("D" & rownumber).Value = "Left Flight"
            ExcelObjectOutput.Sheets(1).Range("E" & rownumber).Value = "Right Flight"
            ExcelObjectOutput.Sheets(1).Range("F" & rownumber).Value = "L/R Flight Ratio"
            ExcelObjectOutput.Sheets(1).Range("G" & rownumber).Value = "Left Contact"
            ExcelObjectOutput.Sheets(1).Range("H" & rownumber).Value = "Right Contact"
            ExcelObjectOutput.Sheets(1).Range("I" & rownumber).Value = "L/R Contact Ratio"
            ExcelObjectOutput.Sheets(1).Range("J" & rownumber).Value = "Left FlightContact Ratio"
            ExcelObjectOutput.Sheets(1).Range("K" & rownumber).Value = "Right FlightContact Ratio"
            ExcelObjectOutput.Sheets(1).Range("A" & rownumber & ":Z" & rownumber).Font.Italic = True
            excelrowoutput = excelrowoutput + 1
            testnew = False
        End If
        ' excelrowoutput is a shared row counter; each data row is written at its current value
        ' and it is then advanced by one.
        rownumber = Trim(Str$(excelrowoutput))

        rangereference = "A" + rownumber
        ' The three name parts are joined with spaces.
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname
        rangereference = "B" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = Format$(Athlete(CurrentAthlete).Bodymass, "0.00")
        rangereference = "C" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = targettime
        rangereference = "D" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = lblLeftFlight.Text
        rangereference = "E" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = lblRightFlight.Text
        rangereference = "F" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = lblLRFlight.Text
        rangereference = "G" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = lblLeftContact.Text
        rangereference = "H" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = lblRightContact.Text
        rangereference = "I" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = lblLRContact.Text
        rangereference = "J" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = lblLeftFC.Text
        rangereference = "K" + rownumber
        ExcelObjectOutput.Sheets(1).Range(rangereference).Value = lblRightFC.Text
        excelrowoutput = excelrowoutput + 1
    End Sub

    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        lblRightFlight.Text = ""
        lblRightContact.Text = ""
        lblLeftFlight.Text = ""
        lblLeftContact.Text = ""
        lblRightFC.Text = ""
        lblLeftFC.Text = ""
        lblLRFlight.Text = ""
        lblLRContact.Text = ""
        lblRightStrikeCount.Text = ""
        lblLeftStrikeCount.Text = ""
        ' Example: with targettime 20, FormatTime gets 20000 ms, so the countdown shows the full
        ' test length.
        frmTimeDisplay.lblTimeRemaining.Text = FormatTime(CInt(targettime * 1000))
        lblInfo.Text = "When ready to start instruct the subject to start jogging on the spot then press START"
        ' Load calls this before the form is shown, so focus is only moved when the form is
        ' visible.
        If Me.Visible = True Then cmdStart.Focus()
    End Sub

    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
        ' The averages are zeroed here because a summation leaves them unchanged when any side has
        ' no counted strikes.
        leftcontact = 0
        rightcontact = 0
        leftflight = 0
        rightflight = 0
        InitialiseCounters()
        TimerGait.Enabled = True
        lblInfo.Text = "Instruct the subject to step onto the mat with the right foot and continue jogging"
    End Sub


    Private Sub frmGaitAnalysis_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.Visible = True Then cmdStart.Focus()
    End Sub

    Private Sub frmGaitAnalysis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        InitialiseCounters()
        TimerGait.Enabled = False
        ' cmdReset_Click runs after this call, so the countdown it shows uses targettime as it
        ' stands then.
        checktargettime(20)
        cmdReset_Click(cmdReset, New System.EventArgs())
        frmTimeDisplay.Show()
        testnew = True
    End Sub
    Private Sub frmGaitAnalysis_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TimerGait.Enabled = False
        frmTimeDisplay.Close()
    End Sub
    Private Sub TimerGait_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerGait.Tick
        Dim n As Short
        ' Set while the strike list is summed: a tick due during its DoEvents waits for the next.
        Static summing As Boolean
        If summing Then Exit Sub
        ProcessFalseSignals(False)
        ' Only numbers the form relies on are used: countON, countOFF, timeON and timeOFF are read
        ' but never written here.
        If countON < 1 Then Exit Sub 'will be zero until first footstrike test
        ' While only one contact is recorded, the start time is taken again on every tick, so the
        ' countdown runs from the last tick before the second contact.
        If countON = 1 Then '  first time through
            GaitStarttime = timeGetTime
            lblInfo.Text = "Timing of flight and contact times has started"
        End If
        ' Example: targettime 20 with 3500 ms elapsed gives 20000 - 3500 = 16500 ms left.
        timeremaining = (targettime * 1000 - (timeGetTime - GaitStarttime))
        ' Totals are rebuilt only when every contact has also ended, so no half-finished contact
        ' is summed.
        If countOFF = countON Then '  finished last test
            lfcount = 0
            rfcount = 0
            lccount = 0
            rccount = 0
            lftime = 0
            rftime = 0
            lctime = 0
            rctime = 0
            If countON > 0 And countOFF > 0 Then n = 1
            summing = True
            For n = 1 To countON
                ' The subject steps on with the right foot, so odd entries are right contacts and
                ' even entries are left. The gap before a left contact is right flight. Example:
                ' ON(1)=1000, OFF(1)=1200, ON(2)=1350, OFF(2)=1560 gives right contact 200, right
                ' flight 150 and left contact 210.
                If n Mod 2 = 0 Then
                    lctime = lctime + (timeOFF(n) - timeON(n))
                    lccount = lccount + 1
                    rftime = rftime + (timeON(n) - timeOFF(n - 1))
                    rfcount = rfcount + 1
                Else
                    rctime = rctime + (timeOFF(n) - timeON(n))
                    rccount = rccount + 1
                    ' The gap before an odd entry is left flight; entry 1 has no earlier lift-off,
                    ' and a zero gap is not counted.
                    If n > 1 And (timeON(n) - timeOFF(n - 1)) <> 0 Then
                        lftime = lftime + (timeON(n) - timeOFF(n - 1))
                        lfcount = lfcount + 1
                    End If
                End If
                System.Windows.Forms.Application.DoEvents()
            Next
            summing = False
            ' All four counts must be nonzero before dividing, so no average is taken over zero
            ' strikes.
            If (lccount <> 0 And lfcount <> 0 And rfcount <> 0 And rccount <> 0) Then
                leftcontact = lctime / lccount
                leftflight = lftime / lfcount
                rightflight = rftime / rfcount
                rightcontact = rctime / rccount
            End If
            ' "####0" rounds each average to whole milliseconds.
            lblRightFlight.Text = Format$(rightflight, "####0")
            lblRightContact.Text = Format$(rightcontact, "####0")
            lblLeftFlight.Text = Format$(leftflight, "####0")
            lblLeftContact.Text = Format$(leftcontact, "####0")
            lblRightStrikeCount.Text = Format$(rccount, "####0")
            lblLeftStrikeCount.Text = Format$(lccount, "####0")
            If (rightcontact <> 0) And (leftcontact <> 0) And (rightflight <> 0) And (rightcontact <> 0) Then
                ' Ratios are shown as the flight:contact ratio of each foot and the left-to-right
                ' ratios of flight and contact, to two decimals.
                lblRightFC.Text = Format$(rightflight / rightcontact, "####0.00")
                lblLeftFC.Text = Format$(leftflight / leftcontact, "####0.00")
                lblLRFlight.Text = Format$(leftflight / rightflight, "####0.00")
                lblLRContact.Text = Format$(leftcontact / rightcontact, "####0.00")
            End If
        End If
        If timeremaining > 0 Then
            frmTimeDisplay.lblTimeRemaining.Text = FormatTime(timeremaining)
        Else
            frmTimeDisplay.lblTimeRemaining.Text = FormatTime(0)
            TimerGait.Enabled = False
            If PlayTestEndSound = BooleanVariable.True Then TestEndSound()
            Me.Activate()
            cmdCopy.Enabled = True
            cmdCopy.Focus()
        End If
    End Sub
End Class
