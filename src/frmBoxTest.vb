' Runs a timed box-jump test and reports work and power from a rep count. Start resets the
' counters and segment labels, takes a millisecond start time and enables the timer. Each tick
' reads countON and shows reps, work, average power and reps per 10-second segment, while a
' separate form shows the time left. The nine segment labels also act as the running store of
' counts from one tick to the next. When boxtestduration runs out the timer stops and peak power
' is recalculated; Save writes a text report and can also append an Excel row.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Class frmBoxTest
    Inherits System.Windows.Forms.Form

    Dim startcount As Short
    ''' <summary>
    ''' boxstarttime holds the timeGetTime reading at Start; timecompleted is the elapsed
    ''' milliseconds since then and timeremaining is the milliseconds still left, both refreshed on
    ''' every tick.
    ''' </summary>
    Dim boxstarttime, timeremaining, timecompleted As Integer
    ''' <summary>
    ''' peakcount is the largest single segment label value and segmenttotal is the sum of all nine
    ''' labels, both rebuilt from the label text on each call that uses them.
    ''' </summary>
    Dim peakcount, segmenttotal As Short
    ''' <summary>
    ''' Index 0 to 8 of the 10-second segment the elapsed time falls in, set by UpdateSegmentCounts.
    ''' </summary>
    Dim currentsegment As Short
    ''' <summary>
    ''' True from Load until the first Excel write, so column headings are written once per opening
    ''' of this form.
    ''' </summary>
    Dim testnew As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Making the form an MDI child of MainForm keeps it inside the main window; MainForm is
        ' shown so the parent is visible.
        Me.MdiParent = My.Forms.MainForm
        My.Forms.MainForm.Show()
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The report is built from the labels' current text, so it holds whatever the last tick or
    ''' ProcessJumps displayed. The clipboard is filled before PasteAndSave and the optional Excel
    ''' write run.
    ''' </summary>
    Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click

        Dim tempstring As String

        tempstring = vbCrLf & vbCrLf & "Box Test" & vbCrLf

        tempstring = tempstring & "Date: " & VB.Format(Today, "Long Date") & " Time: " & VB.Format(TimeOfDay, "Medium Time") & vbCrLf
        ' Mass is formatted to two decimals, for example 72.5 becomes 72.50, followed by massunit.
        tempstring = tempstring & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     Mass: " & VB.Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf

        tempstring = tempstring & "Total repetitions completed = " & lblContacts.Text & vbCrLf
        tempstring = tempstring & "Total work done (kJ) = " & lblTotalWork.Text & vbCrLf
        tempstring = tempstring & "Average power (W) = " & lblAvgPower.Text & vbCrLf
        tempstring = tempstring & "Peak power (W) = " & lblPeakPower.Text

        tempstring = tempstring & vbCrLf & vbCrLf

        ' Segments never reached stay blank after ClearSegmentCounts, so those lines end with a
        ' tab and no number.
        tempstring = tempstring & " 0 - 10 secs " & vbTab & Label0to10.Text & vbCrLf
        tempstring = tempstring & "10 - 20 secs " & vbTab & Label10to20.Text & vbCrLf
        tempstring = tempstring & "20 - 30 secs " & vbTab & Label20to30.Text & vbCrLf
        tempstring = tempstring & "30 - 40 secs " & vbTab & Label30to40.Text & vbCrLf
        tempstring = tempstring & "40 - 50 secs " & vbTab & Label40to50.Text & vbCrLf
        tempstring = tempstring & "50 - 60 secs " & vbTab & Label50to60.Text & vbCrLf
        tempstring = tempstring & "60 - 70 secs " & vbTab & Label60to70.Text & vbCrLf
        tempstring = tempstring & "70 - 80 secs " & vbTab & Label70to80.Text & vbCrLf
        tempstring = tempstring & "80 - 90 secs " & vbTab & Label80to90.Text & vbCrLf

        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(tempstring)

        PasteAndSave()

        If exceloutput Then WriteToExcel()

        ' The caption shows the trial was saved; the next Start sets it back to Save Trial.
        cmdCopy.Text = "Trial Saved"

        cmdStart.Focus()

    End Sub

    ''' <summary>
    ''' excelrowoutput is a row cursor shared outside this form. For a new test, starting from 0:
    ''' the title goes in row 1, the bold italic headings in row 2 and the data in row 3, and the
    ''' cursor is left at 4 for the next save.
    ''' </summary>
    Private Sub WriteToExcel()

        Dim CellRange As String
        Dim Alphabet As String
        Dim RowText As String

        Alphabet = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"

        If (testnew = True) Then

            excelrowoutput = excelrowoutput + 1

            ' Str puts a leading space before positive numbers, so Trim is needed to form
            ' addresses such as A3 rather than A 3.
            RowText = Trim(Str(excelrowoutput))

            'excel sheet heading and column line headings
            ExcelObjectOutput.Sheets(1).Range("A" & RowText).Value = "Box Testing on " & VB.Format(Today, "Long Date")
            excelrowoutput = excelrowoutput + 1
            RowText = Trim(Str(excelrowoutput))
            'Put in the column headings
            ExcelObjectOutput.Sheets(1).Range("A" & RowText & ":Z" & RowText).Font.Bold = True
            ExcelObjectOutput.Sheets(1).Range("A" & RowText).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("B" & RowText).Value = "Mass"
            ExcelObjectOutput.Sheets(1).Range("C" & RowText).Value = "Reps"
            ExcelObjectOutput.Sheets(1).Range("D" & RowText).Value = "TotalWork"
            ExcelObjectOutput.Sheets(1).Range("E" & RowText).Value = "AvgAbsPower"
            ExcelObjectOutput.Sheets(1).Range("F" & RowText).Value = "PeakAbsPower"
            ExcelObjectOutput.Sheets(1).Range("G" & RowText).Value = "AvgRelPower"
            ExcelObjectOutput.Sheets(1).Range("H" & RowText).Value = "PeakRelPower"
            ExcelObjectOutput.Sheets(1).Range("A" & RowText & ":Z" & RowText).Font.Italic = True

            excelrowoutput = excelrowoutput + 1
            testnew = False

        End If

        RowText = Trim(Str(excelrowoutput))

        CellRange = "A" & RowText
        ' As in the clipboard text, the ID and names are joined with spaces.
        ExcelObjectOutput.Sheets(1).Range(CellRange).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname
        CellRange = "B" & RowText
        ExcelObjectOutput.Sheets(1).Range(CellRange).Value = VB.Format(Athlete(CurrentAthlete).Bodymass, "0.00")
        CellRange = "C" & RowText
        ExcelObjectOutput.Sheets(1).Range(CellRange).Value = lblContacts.Text
        CellRange = "D" & RowText
        ExcelObjectOutput.Sheets(1).Range(CellRange).Value = lblTotalWork.Text
        CellRange = "E" & RowText
        ExcelObjectOutput.Sheets(1).Range(CellRange).Value = lblAvgPower.Text
        CellRange = "F" & RowText
        ExcelObjectOutput.Sheets(1).Range(CellRange).Value = lblPeakPower.Text
        CellRange = "G" & RowText
        ' Relative power is the label's watts divided by body mass; for example 500 W at 72.5
        ' gives 6.90.
        ExcelObjectOutput.Sheets(1).Range(CellRange).Value = VB.Format(Val(lblAvgPower.Text) / Athlete(CurrentAthlete).Bodymass, "0.00")
        CellRange = "H" & RowText
        ExcelObjectOutput.Sheets(1).Range(CellRange).Value = VB.Format(Val(lblPeakPower.Text) / Athlete(CurrentAthlete).Bodymass, "0.00")

        excelrowoutput = excelrowoutput + 1

    End Sub

    ''' <summary>
    ''' Counters and labels are reset before the start time is taken, so the first tick measures
    ''' from zero. Start stays disabled until the timer finishes.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click

        InitialiseCounters()
        ClearSegmentCounts()
        boxstarttime = timeGetTime
        cmdStart.Enabled = False
        cmdCopy.Text = "&Save Trial"
        cmdCopy.Focus()
        TimerBoxTest.Enabled = True

    End Sub

    Private Sub frmBoxTest_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        cmdStart.Focus()

    End Sub

    ''' <summary>
    ''' The timer stays off until Start is clicked. testnew is set here so the first Excel save
    ''' after opening writes headings.
    ''' </summary>
    Private Sub frmBoxTest_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        InitialiseCounters()

        'show time remaining
        frmTimeDisplay.Show()
        TimerBoxTest.Enabled = False
        checktargettime(10)
        testnew = True


    End Sub

    Private Sub frmBoxTest_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Disable the timer before window closes
        TimerBoxTest.Enabled = False
        ' The time display was opened in Load, so it is closed together with this form.
        frmTimeDisplay.Close()
    End Sub

    Private Sub TimerBoxTest_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerBoxTest.Tick

        ' Called before countON is read, on every tick.
        ProcessFalseSignals(True)

        timecompleted = timeGetTime - boxstarttime

        ' boxtestduration is in seconds. For example, 60 gives 60000 ms, and at timecompleted
        ' 12345 about 47655 ms remain.
        timeremaining = CInt(boxtestduration * 1000) - timecompleted

        If timeremaining > 0 Then
            lblContacts.Text = Str(countON)
            ' Work is reps × mass × 9.81 × boxheight, divided by 1000 for kJ. For example, 20
            ' reps, mass 70 and boxheight 0.3 give 4120.2 J, shown as 4.1.
            lblTotalWork.Text = VB.Format((countON * Athlete(CurrentAthlete).Bodymass * 9.81 * boxheight) / 1000, "0.0")
            ' Average power divides the same energy by the elapsed seconds. The example above at
            ' 12.345 s gives about 333.8 W.
            lblAvgPower.Text = VB.Format((countON * Athlete(CurrentAthlete).Bodymass * 9.81 * boxheight) / (CSng(timecompleted) / 1000), "0.0")
            UpdateSegmentCounts()
            ' this code until edited just displays the most reps in any 10 second period
            lblPeakPower.Text = VB.Format((peakcount * Athlete(CurrentAthlete).Bodymass * 9.81 * boxheight) / 10, "0.0")
            frmTimeDisplay.lblTimeRemaining.Text = FormatTime(timeremaining)
        Else
            ' On the final tick no counts or labels are updated. The values shown are those from
            ' the last tick with time remaining.
            TimerBoxTest.Enabled = False
            cmdStart.Enabled = True
            cmdCopy.Focus()
            frmTimeDisplay.lblTimeRemaining.Text = FormatTime(0)
            If PlayTestEndSound = BooleanVariable.True Then TestEndSound()
            ' Recomputes peak power from the final segment labels.
            ProcessJumps()
        End If

    End Sub

    Private Sub UpdateSegmentCounts()

        'this subroutine uses the countON variable to update the current segment count
        'Also works out the segment total and tests for the peak number of reps in any segment

        segmenttotal = 0
        peakcount = 0

        ' Val of a blank label returns 0, so cleared segments add nothing.
        segmenttotal = segmenttotal + Val(Label0to10.Text)
        segmenttotal = segmenttotal + Val(Label10to20.Text)
        segmenttotal = segmenttotal + Val(Label20to30.Text)
        segmenttotal = segmenttotal + Val(Label30to40.Text)
        segmenttotal = segmenttotal + Val(Label40to50.Text)
        segmenttotal = segmenttotal + Val(Label50to60.Text)
        segmenttotal = segmenttotal + Val(Label60to70.Text)
        segmenttotal = segmenttotal + Val(Label70to80.Text)
        segmenttotal = segmenttotal + Val(Label80to90.Text)


        ' These maxima are taken before the current segment's label is rewritten below.
        If Val(Label0to10.Text) > peakcount Then peakcount = Val(Label0to10.Text)
        If Val(Label10to20.Text) > peakcount Then peakcount = Val(Label10to20.Text)
        If Val(Label20to30.Text) > peakcount Then peakcount = Val(Label20to30.Text)
        If Val(Label30to40.Text) > peakcount Then peakcount = Val(Label30to40.Text)
        If Val(Label40to50.Text) > peakcount Then peakcount = Val(Label40to50.Text)
        If Val(Label50to60.Text) > peakcount Then peakcount = Val(Label50to60.Text)
        If Val(Label60to70.Text) > peakcount Then peakcount = Val(Label60to70.Text)
        If Val(Label70to80.Text) > peakcount Then peakcount = Val(Label70to80.Text)
        If Val(Label80to90.Text) > peakcount Then peakcount = Val(Label80to90.Text)

        ' Times of 90000 ms or more match no branch below, so no segment label changes once
        ' elapsed time reaches 90 seconds, whatever boxtestduration is. segmenttotal holds the
        ' current segment's own label too, so it is added back to leave the reps made in it.
        If timecompleted < 10000 Then
            currentsegment = 0
            Label0to10.Text = Str(countON - segmenttotal + Val(Label0to10.Text))
        End If

        If timecompleted < 20000 And timecompleted >= 10000 Then
            currentsegment = 1
            ' Example: countON 14, 0-10 label 9 and 10-20 label 3 give segmenttotal 12, so this
            ' label becomes 14 - 12 + 3 = 5.
            Label10to20.Text = Str(countON - segmenttotal + Val(Label10to20.Text))
        End If

        If timecompleted < 30000 And timecompleted >= 20000 Then
            currentsegment = 2
            Label20to30.Text = Str(countON - segmenttotal + Val(Label20to30.Text))
        End If

        If timecompleted < 40000 And timecompleted >= 30000 Then
            currentsegment = 3
            Label30to40.Text = Str(countON - segmenttotal + Val(Label30to40.Text))
        End If

        If timecompleted < 50000 And timecompleted >= 40000 Then
            currentsegment = 4
            Label40to50.Text = Str(countON - segmenttotal + Val(Label40to50.Text))
        End If

        If timecompleted < 60000 And timecompleted >= 50000 Then
            currentsegment = 5
            Label50to60.Text = Str(countON - segmenttotal + Val(Label50to60.Text))
        End If

        If timecompleted < 70000 And timecompleted >= 60000 Then
            currentsegment = 6
            Label60to70.Text = Str(countON - segmenttotal + Val(Label60to70.Text))
        End If

        If timecompleted < 80000 And timecompleted >= 70000 Then
            currentsegment = 7
            Label70to80.Text = Str(countON - segmenttotal + Val(Label70to80.Text))
        End If

        If timecompleted < 90000 And timecompleted >= 80000 Then
            currentsegment = 8
            Label80to90.Text = Str(countON - segmenttotal + Val(Label80to90.Text))
        End If

    End Sub

    ''' <summary>
    ''' Blank labels read as 0 through Val in the sums, and they print empty in the copied report.
    ''' </summary>
    Private Sub ClearSegmentCounts()
        'simply clears out all the segment count text labels
        Label0to10.Text = ""
        Label10to20.Text = ""
        Label20to30.Text = ""
        Label30to40.Text = ""
        Label40to50.Text = ""
        Label50to60.Text = ""
        Label60to70.Text = ""
        Label70to80.Text = ""
        Label80to90.Text = ""

    End Sub

    ''' <summary>
    ''' Runs once after the timer stops, so peakcount includes the last segment's final count. Peak
    ''' power is the best 10-second rep count × mass × 9.81 × boxheight ÷ 10 s. For example, 8 reps,
    ''' 70 and 0.3 give 164.8 W.
    ''' </summary>
    Private Sub ProcessJumps()

        segmenttotal = 0
        peakcount = 0

        segmenttotal = segmenttotal + Val(Label0to10.Text)
        segmenttotal = segmenttotal + Val(Label10to20.Text)
        segmenttotal = segmenttotal + Val(Label20to30.Text)
        segmenttotal = segmenttotal + Val(Label30to40.Text)
        segmenttotal = segmenttotal + Val(Label40to50.Text)
        segmenttotal = segmenttotal + Val(Label50to60.Text)
        segmenttotal = segmenttotal + Val(Label60to70.Text)
        segmenttotal = segmenttotal + Val(Label70to80.Text)
        segmenttotal = segmenttotal + Val(Label80to90.Text)

        If Val(Label0to10.Text) > peakcount Then peakcount = Val(Label0to10.Text)
        If Val(Label10to20.Text) > peakcount Then peakcount = Val(Label10to20.Text)
        If Val(Label20to30.Text) > peakcount Then peakcount = Val(Label20to30.Text)
        If Val(Label30to40.Text) > peakcount Then peakcount = Val(Label30to40.Text)
        If Val(Label40to50.Text) > peakcount Then peakcount = Val(Label40to50.Text)
        If Val(Label50to60.Text) > peakcount Then peakcount = Val(Label50to60.Text)
        If Val(Label60to70.Text) > peakcount Then peakcount = Val(Label60to70.Text)
        If Val(Label70to80.Text) > peakcount Then peakcount = Val(Label70to80.Text)
        If Val(Label80to90.Text) > peakcount Then peakcount = Val(Label80to90.Text)

        lblPeakPower.Text = VB.Format((peakcount * Athlete(CurrentAthlete).Bodymass * 9.81 * boxheight) / 10, "0.0")

    End Sub


End Class
