' Runs a timed balance test on a form. Start resets the shared contact counters and clock, and a
' timer then recomputes the contact count, the contact frequency and the split of elapsed time
' into contact and no-contact time. When time expires the timer stops, the buttons come back and
' the final figures are shown. Contact (ON) time is reported as off-balance time, no-contact (OFF)
' time as balanced time, along with their ratio. Results can be reprocessed for false signals,
' then copied as a text report, saved through PasteAndSave and optionally appended as an Excel
' row.
Option Strict Off
Option Explicit On
Friend Class frmBalance
    Inherits System.Windows.Forms.Form
    Dim startcount As Short
    Dim timeremaining As Integer, testtime As Integer
    ''' <summary>
    ''' Accumulated ON (contact) and OFF time. CalcTotalTimes builds them in milliseconds and leaves
    ''' them in seconds, and the labels and ratio are read from them.
    ''' </summary>
    Dim TotalOn As Single, TotalOff As Single
    ''' <summary>
    ''' True until the first Excel save after the form loads, so the title and header rows are
    ''' written once per opening of this form.
    ''' </summary>
    Dim testnew As Boolean
    'VARIABLES USED BY BALANCE TEST
    Dim timelapsed As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The form opens as an MDI child of the main form, which is shown so the child has a
        ' visible container.
        Me.MdiParent = My.Forms.MainForm
        My.Forms.MainForm.Show()
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Labels are copied as displayed, so the report holds whatever the last tick or reprocessing
    ''' wrote to them.
    ''' </summary>
    Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click
        Dim OutString As String

        OutString = vbCrLf & vbCrLf
        OutString = OutString & "Balance and Stability Test" & vbCrLf
        OutString = OutString & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & vbCrLf
        OutString = OutString & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     Mass: " & Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf & vbCrLf

        OutString = OutString & "Duration of test " & vbTab & vbTab & Str(targettime) & " seconds" & vbCrLf
        OutString = OutString & "Total Number of Contacts " & vbTab & lblContacts.Text & " contacts" & vbCrLf
        OutString = OutString & "Average Frequency " & vbTab & vbTab & lblFrequency.Text & " contacts per second" & vbCrLf
        ' lblTotalON holds contact time, reported here as off-balance time, and lblTotalOFF below
        ' holds the balanced time.
        OutString = OutString & "OFF Balance time " & vbTab & vbTab & lblTotalON.Text & " seconds" & vbCrLf
        OutString = OutString & "Balanced time " & vbTab & vbTab & lblTotalOFF.Text & " seconds" & vbCrLf
        OutString = OutString & "Balance Ratio " & vbTab & vbTab & lblRatio.Text & vbCrLf
        OutString = OutString & vbCrLf & vbCrLf
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(OutString)

        PasteAndSave()
        If exceloutput = True Then
            WriteToExcel()
        End If
        ' The caption shows the trial was stored, and cmdStart_Click resets it to Save Trial for
        ' the next trial.
        cmdCopy.Text = "Trial Saved"
        cmdStart.Focus()
    End Sub

    ''' <summary>
    ''' Appends one result row at the shared excelrowoutput counter and leaves the counter on the
    ''' next free row, writing a title row and a header row first on the first save. Example: with
    ''' excelrowoutput at 5, the title goes to row 6, the headers to row 7 and the data to row 8,
    ''' and the counter ends at 9.
    ''' </summary>
    Private Sub WriteToExcel()
        Dim ExcelRange As String
        Dim outrowstring As String
        Dim ColumnLetters As String
        ColumnLetters = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim rowoutputstring As String
        If testnew = True Then
            excelrowoutput = excelrowoutput + 1
            rowoutputstring = Trim(Str(excelrowoutput))
            ExcelObjectOutput.Sheets(1).Range("A" & rowoutputstring).Value = "Balance and Stability Testing on " & Format(Today, "Long Date")
            excelrowoutput = excelrowoutput + 1
            rowoutputstring = Trim(Str(excelrowoutput))
            ' Bold and italic are applied across A to Z of the header row, though only A to H get
            ' captions.
            ExcelObjectOutput.Sheets(1).Range("A" & rowoutputstring & ":Z" & rowoutputstring).Font.Bold = True
            ExcelObjectOutput.Sheets(1).Range("A" & rowoutputstring).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("B" & rowoutputstring).Value = "Mass"
            ExcelObjectOutput.Sheets(1).Range("C" & rowoutputstring).Value = "Test Duration"
            ExcelObjectOutput.Sheets(1).Range("D" & rowoutputstring).Value = "Total Contacts"
            ExcelObjectOutput.Sheets(1).Range("E" & rowoutputstring).Value = "Avg Frequency"
            ExcelObjectOutput.Sheets(1).Range("F" & rowoutputstring).Value = "OFF Balance Time"
            ExcelObjectOutput.Sheets(1).Range("G" & rowoutputstring).Value = "Balanced Time"
            ExcelObjectOutput.Sheets(1).Range("H" & rowoutputstring).Value = "Balance Ratio"
            ExcelObjectOutput.Sheets(1).Range("A" & rowoutputstring & ":Z" & rowoutputstring).Font.Italic = True
            excelrowoutput = excelrowoutput + 1
            testnew = False
        End If
        'OUTPUT Individual test Data
        rowoutputstring = Trim(Str(excelrowoutput))

        ExcelRange = "A" & rowoutputstring
        ExcelObjectOutput.Sheets(1).Range(ExcelRange).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname

        ExcelRange = "B" & rowoutputstring
        ExcelObjectOutput.Sheets(1).Range(ExcelRange).Value = Format(Athlete(CurrentAthlete).Bodymass, "0.00")

        ExcelRange = "C" & rowoutputstring
        ' The duration is written as the raw targettime in seconds, not as a label's text.
        ExcelObjectOutput.Sheets(1).Range(ExcelRange).Value = targettime

        ExcelRange = "D" & rowoutputstring
        ExcelObjectOutput.Sheets(1).Range(ExcelRange).Value = lblContacts.Text

        ExcelRange = "E" & rowoutputstring
        ExcelObjectOutput.Sheets(1).Range(ExcelRange).Value = lblFrequency.Text

        ExcelRange = "F" & rowoutputstring
        ExcelObjectOutput.Sheets(1).Range(ExcelRange).Value = lblTotalON.Text

        ExcelRange = "G" & rowoutputstring
        ExcelObjectOutput.Sheets(1).Range(ExcelRange).Value = lblTotalOFF.Text

        ExcelRange = "H" & rowoutputstring
        ExcelObjectOutput.Sheets(1).Range(ExcelRange).Value = lblRatio.Text

        excelrowoutput = excelrowoutput + 1

    End Sub

    ''' <summary>
    ''' Reprocesses the recorded signals after false ones are handled, then refreshes the labels.
    ''' The frequency here divides by the full targettime, so 30 contacts over 10 s shows 3.00.
    ''' </summary>
    Private Sub cmdProcessFalse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProcessFalse.Click
        ProcessFalseSignals(True)
        CalcTotalTimes()
        Dim average As Single
        average = countON / targettime
        lblContacts.Text = Str(countON)
        lblFrequency.Text = Format(average, "#0.00")
        lblTotalON.Text = Format(TotalOn, "0.00")
        lblTotalOFF.Text = Format(TotalOff, "0.00")
        ' With zero contact time the ratio would divide by zero, so the label keeps its previous
        ' text.
        If Not TotalOn = 0 Then
            lblRatio.Text = Format(TotalOff / TotalOn, "#0.00")
        End If
        cmdCopy.Focus()
    End Sub

    ''' <summary>
    ''' Buttons that reset or read results stay disabled until the tick handler sees the time expire
    ''' and re-enables them.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
        'Start test button
        InitialiseCounters()
        TimerBalance.Enabled = True
        ' Every later timelapsed is measured from this clock reading, and a nonzero value tells
        ' the tick handler that a test is running.
        starttime = timeGetTime()
        TotalOn = 0
        TotalOff = 0

        cmdStart.Enabled = False
        cmdClose.Enabled = False
        cmdCopy.Enabled = False
        cmdCopy.Text = "&Save Trial"
        cmdProcessFalse.Enabled = False

    End Sub

    Private Sub frmBalance_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        cmdStart.Focus()
    End Sub

    Private Sub frmBalance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = 362
        Me.Height = 338
        ' Counters are reset and the timer is kept off, so nothing is counted until Start is
        ' pressed.
        InitialiseCounters()
        frmTimeDisplay.Show()
        TimerBalance.Enabled = False
        'Stop timer
        Call checktargettime(10)
        testnew = True
    End Sub

    Private Sub frmBalance_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The timer is stopped before the display form closes, so no later tick updates it.
        TimerBalance.Enabled = False
        frmTimeDisplay.Close()
    End Sub

    Private Sub TimerBalance_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerBalance.Tick
        'Gets called about every 20 ms while test is in progress
        '
        'Timer event, is called every 0.02 seconds. This event:
        '   Keeps track of time
        '   Tests for the end of a test and
        '   Processes signals
        '
        'calculate the time remaining in test and store in TimeRemaining
        If starttime Then
            ' timeGetTime counts milliseconds, so timeremaining does too. For example, targettime
            ' 10 with 2500 ms elapsed leaves 7500.
            timelapsed = timeGetTime() - starttime
            timeremaining = (targettime * 1000) - timelapsed
        Else
            timeremaining = targettime
            timelapsed = 0
        End If
        'start test if testing has not finished
        Dim average As Single
        If timeremaining > 0 Then
            ' The running average is contacts per elapsed second and stays 0 before the first
            ' contact or at zero elapsed time. For example, 6 contacts after 2000 ms gives 3.00.
            If countON >= 1 And (Not timelapsed = 0) Then
                average = countON / (timelapsed / 1000)
            End If
            CalcTotalTimes()

            lblContacts.Text = Str(countON)
            lblFrequency.Text = Format(average, "#0.00")
            lblTotalON.Text = Format(TotalOn, "0.00")
            lblTotalOFF.Text = Format(TotalOff, "0.00")
            If Not TotalOn = 0 Then
                lblRatio.Text = Format(TotalOff / TotalOn, "#0.00")
            End If
            frmTimeDisplay.lblTimeRemaining.Text = FormatTime(timeremaining)
            Exit Sub
        Else
            'end the test sequence......time has expired
            'so stop timer
            TimerBalance.Enabled = False
            cmdCopy.Enabled = True
            cmdStart.Enabled = True
            cmdClose.Enabled = True
            cmdProcessFalse.Enabled = True

            frmTimeDisplay.lblTimeRemaining.Text = FormatTime(0)

            If PlayTestEndSound = BooleanVariable.True Then
                Call TestEndSound()
            End If

            ' The test ran its full length; the last tick is up to a tick past it.
            timelapsed = targettime * 1000
            ' Because timeremaining is no longer positive, CalcTotalTimes also sets ON time to the
            ' full duration minus OFF time.
            CalcTotalTimes()
            average = countON / (timelapsed / 1000)
            lblContacts.Text = Str(countON)
            lblFrequency.Text = Format(average, "#0.00")
            lblTotalON.Text = Format(TotalOn, "0.00")
            lblTotalOFF.Text = Format(TotalOff, "0.00")
            If Not TotalOn = 0 Then
                lblRatio.Text = Format(TotalOff / TotalOn, "#0.00")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Splits elapsed time into ON and OFF totals by walking the timeON and timeOFF entries,
    ''' indexed 1 to countON and 1 to countOFF, in order. The pairing used depends on whether the
    ''' first recorded event is an ON or an OFF.
    ''' </summary>
    Sub CalcTotalTimes()
        'count - returns the number of  ON and OFF signals
        'timeON - contains the time of each ON signal
        'timeOFF - contains the time of each OFF signal
        'TotalOn
        'TotalOff
        Dim count As Short
        ' The on-screen switch records clock times (timeGetTime) and a unit times from its zeroing
        ' at Start, so each time is taken from the test's start; a time not recorded (0) is the start.
        Dim origin As Integer = If(DemoSwitch, starttime, 0)
        Dim onAt = Function(n As Short) If(timeON(n) = 0, 0, timeON(n) - origin)
        Dim offAt = Function(n As Short) If(timeOFF(n) = 0, 0, timeOFF(n) - origin)


        TotalOn = 0
        TotalOff = 0
        ' With no signals at all, the whole elapsed time counts as OFF.
        If countON = 0 And countOFF = 0 Then
            TotalOff = TotalOff + timelapsed
        End If


        ' When the first event is ON, the subject starts OFF: ON intervals run from ON(k) to
        ' OFF(k), and OFF gaps from OFF(k-1) to ON(k). Example, with zero origin and offAt(0) at
        ' 0: ON 1000, OFF 1500, ON 3000 and timelapsed 4000 give ON 500 plus an open 1000, and OFF
        ' 1000 plus 1500, totalling 4000.
        If onAt(1) < offAt(1) Then

            For count = 1 To countOFF
                TotalOn = TotalOn + (offAt(count) - onAt(count))
            Next
            For count = 1 To countON
                TotalOff = TotalOff + (onAt(count) - offAt(count - 1))
            Next
            ' An unmatched last ON means contact is ongoing, so the time up to timelapsed is added
            ' to ON. Otherwise the tail after the last OFF counts as OFF time.
            If countON > countOFF Then
                TotalOn = TotalOn + (timelapsed - onAt(countON))
            End If
            If countON <= countOFF Then
                TotalOff = TotalOff + (timelapsed - offAt(countOFF))
            End If
        End If

        ' When the first event is OFF, contact is taken as present from the start: ON intervals
        ' run from ON(k-1) to OFF(k), reading onAt(0) for the first, and OFF gaps from OFF(k) to
        ' ON(k). If the first ON and OFF times are equal, neither branch adds anything.
        If onAt(1) > offAt(1) Then
            For count = 1 To countOFF
                TotalOn = TotalOn + (offAt(count) - onAt(count - 1))
            Next
            For count = 1 To countON
                TotalOff = TotalOff + (onAt(count) - offAt(count))
            Next
            If countON >= countOFF Then
                TotalOn = TotalOn + (timelapsed - onAt(countON))
            End If
            If countON < countOFF Then
                TotalOff = TotalOff + (timelapsed - offAt(countOFF))
            End If

        End If
        ' After the test ends, ON time becomes the full duration minus OFF time, so the two totals
        ' add up to exactly targettime seconds.
        If timeremaining <= 0 Then
            TotalOn = (targettime * 1000) - TotalOff
        End If

        'totalON and totalOFF are in milliseconds at this point
        TotalOn = TotalOn / 1000
        TotalOff = TotalOff / 1000

    End Sub
End Class
