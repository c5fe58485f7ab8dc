' Runs a timed foot-contact test. Start records the current contact count and the millisecond
' clock as baselines. A timer then subtracts those baselines on each tick to show contacts so far
' and the average rate, and stops itself once the target time runs out. Loading the form resets
' the counters and opens the separate time display, and closing the form stops the timer and
' closes that display. Save builds a text summary from the displayed labels, puts it on the
' clipboard, calls PasteAndSave and may append a spreadsheet row, writing the title and headers
' before the first row of each form session.
Option Strict Off
Option Explicit On
Friend Class frmFastFeet
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Contact count taken at Start; contacts in the trial are countON minus this.
    ''' </summary>
    Dim startcount As Short
    Dim timeremaining As Integer
    ''' <summary>
    ''' Millisecond clock reading at Start, taken from timeGetTime.
    ''' </summary>
    Dim fastfeetstart As Integer
    ''' <summary>
    ''' Set on load and cleared once the spreadsheet headers are written, so the headers appear only
    ''' once per form session.
    ''' </summary>
    Dim testnew As Boolean


    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click
        Dim outputtext As String


        outputtext = vbCrLf & vbCrLf
        outputtext = outputtext & "Fast Feet Test" & vbCrLf
        outputtext = outputtext & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & vbCrLf
        outputtext = outputtext & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & _
                    "     Mass: " & Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf
        ' The figures are the label text from the last tick that still had time left, not a fresh
        ' count.
        outputtext = outputtext & "Total Number of Contacts = " & lblContacts.Text & " contacts" & vbCrLf
        outputtext = outputtext & "Average Frequency = " & lblFrequency.Text & " contacts per second"

        outputtext = outputtext & vbCrLf & vbCrLf

        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText((outputtext))

        Call PasteAndSave()

        If exceloutput Then WriteToExcel()

        Me.cmdCopy.Text = "Trial Saved"
        Me.cmdStart.Focus()
    End Sub
    Private Sub WriteToExcel()
        Dim Alphabet, rownumber As String
        Dim excelcell As String

        Alphabet = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"

        ' With excelrowoutput at 0, the title goes to row 1 and the bold italic column names to
        ' row 2, and the counter ends at 3, the first data row.
        If testnew = True Then
            excelrowoutput = excelrowoutput + 1
            rownumber = Trim(Str(excelrowoutput))

            ExcelObjectOutput.Sheets(1).Range("A" & rownumber).Value = "Fast Feet Testing on " + Format(Today, "Long Date")

            excelrowoutput = excelrowoutput + 1
            rownumber = Trim(Str(excelrowoutput))
            ExcelObjectOutput.Sheets(1).Range("A" & rownumber & ":Z" & rownumber).Font.Bold = True

            ExcelObjectOutput.Sheets(1).Range("A" & rownumber).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("B" & rownumber).Value = "Mass"
            ExcelObjectOutput.Sheets(1).Range("C" & rownumber).Value = "Total Contacts"
            ExcelObjectOutput.Sheets(1).Range("D" & rownumber).Value = "Avg Frequency"
            ExcelObjectOutput.Sheets(1).Range("A" & rownumber & ":Z" & rownumber).Font.Italic = True
            excelrowoutput = excelrowoutput + 1
            testnew = False
        End If

        rownumber = Trim(Str(excelrowoutput))

        excelcell = "A" & rownumber
        ExcelObjectOutput.Sheets(1).Range(excelcell).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname

        excelcell = "B" & rownumber
        ExcelObjectOutput.Sheets(1).Range(excelcell).Value = Format(Athlete(CurrentAthlete).Bodymass, "0.00")

        excelcell = "C" & rownumber
        ExcelObjectOutput.Sheets(1).Range(excelcell).Value = lblContacts.Text

        excelcell = "D" & rownumber
        ExcelObjectOutput.Sheets(1).Range(excelcell).Value = lblFrequency.Text

        ' Moves the counter on so the next saved trial goes on the following row.
        excelrowoutput = excelrowoutput + 1

    End Sub

    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click

        ' Called before countON is read, as the tick handler also does.
        ProcessFalseSignals(False)

        startcount = countON
        starttime = timeGetTime()
        fastfeetstart = starttime

        ' Close, Start and Save stay disabled until the tick handler finds the time has run out,
        ' so a trial can't be restarted, closed or saved while it is running.
        cmdStart.Enabled = False
        cmdClose.Enabled = False
        cmdCopy.Enabled = False
        cmdCopy.Text = "&Save Trial"

        TimerFastFeet.Enabled = True

    End Sub

    Private Sub frmFastFeet_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        cmdStart.Focus()
    End Sub

    Private Sub frmFastFeet_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Width = 290
        Me.Height = 206

        Call InitialiseCounters()
        frmTimeDisplay.Show()

        TimerFastFeet.Enabled = False
        Call checktargettime(10)
        testnew = True
    End Sub

    Private Sub frmFastFeet_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TimerFastFeet.Enabled = False
        frmTimeDisplay.Close()
    End Sub

    Private Sub TimerFastFeet_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerFastFeet.Tick
        Dim frequency As Single

        ProcessFalseSignals(False)

        ' targettime is scaled by 1000 to match the millisecond clock. With targettime 10 and 4000
        ' ms elapsed, timeremaining is 6000, and 30 contacts give (30 / 4000) * 1000 = 7.5 per
        ' second.
        timeremaining = targettime * 1000 - (timeGetTime() - fastfeetstart)
        frequency = ((countON - startcount) / (targettime * 1000 - timeremaining)) * 1000

        ' On the tick where the time runs out, the labels are not updated, so they keep the
        ' previous tick's values.
        If timeremaining > 0 Then
            Me.lblContacts.Text = Str(countON - startcount)
            Me.lblFrequency.Text = Format(frequency, "##.0")
            frmTimeDisplay.lblTimeRemaining.Text = FormatTime(timeremaining)

        Else
            TimerFastFeet.Enabled = False
            Me.cmdCopy.Enabled = True
            Me.cmdStart.Enabled = True
            Me.cmdClose.Enabled = True
            Me.cmdCopy.Focus()
            frmTimeDisplay.lblTimeRemaining.Text = FormatTime(0)
            If PlayTestEndSound = BooleanVariable.True Then
                Call TestEndSound()
            End If
        End If

    End Sub
End Class
