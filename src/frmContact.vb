' Shows a contact time measured from the latest on and off timestamps, refreshed on each timer
' tick, and saves the displayed trial to the clipboard and, when exceloutput is set, to the next
' Excel rows. Load resets the counters and sets testnew, so that the first Excel save writes a
' title row and a header row before its data. Each Excel save writes one data row and advances the
' shared excelrowoutput to the next row.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmContact
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' True from Load until the first Excel save has written the title and header rows.
	''' </summary>
	Dim testnew As Boolean


	''' <summary>
	''' Tick time at which the running display starts counting; it is only set after a completed
	''' reading has re-armed firstpass.
	''' </summary>
	Public starttime As Integer

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click
        Dim sTemp As String
        ' copy out the displayed trial record
        sTemp = "Contact Time Test" & vbCrLf
        sTemp = sTemp & "Date: " & VB.Format(Today, "Long Date") & " Time: " & VB.Format(TimeOfDay, "Medium Time") & vbCrLf
        ' Mass is written with two decimals, followed by the massunit label.
        sTemp = sTemp & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     Mass: " & VB.Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf
        sTemp = sTemp & "Contact Time = " & lblContactTime.Text & " s"
        sTemp = sTemp & vbCrLf & "   " & vbCrLf

        ' copy to the clipboard
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(sTemp)
        ' The clipboard must hold the text before PasteAndSave runs.
        PasteAndSave()
        If exceloutput = True Then WriteToExcel()
        ' Tick sets this caption back to "&Save Trial" whenever a completed reading is shown.
        cmdCopy.Text = "Trial Saved"
    End Sub
	
	Private Sub WriteToExcel()
        Dim exceladdress, rowstring, colletters() As String
        Dim i As Integer
        ' This check repeats the caller's own check, so the method does nothing if called on its
        ' own while output is off.
        If exceloutput = False Then Exit Sub

        'static letters for column addressing
        colletters = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "AA", "AB", "AC", "AD", "AE", "AF", "AG", "AH", "AI"}


        ' testnew is True for the first save after Load, so the title and headers go on the two
        ' rows after those already written, and the data follows them.
        If testnew = True Then
            ' Example: with excelrowoutput at 10, the title goes on row 11, the headers on row 12
            ' and the data on row 13, and the counter ends at 14.
            excelrowoutput = excelrowoutput + 1
            rowstring = Trim(Str(excelrowoutput))

            With ExcelObjectOutput
                .Sheets(1).Range("A" & rowstring).value = "Kinematic Measurement System"
                .Sheets(1).Range("A" & rowstring & ":" & "D" & rowstring).Font.Bold = True
                .Sheets(1).Range("A" & rowstring & ":" & "D" & rowstring).Font.Size = 16
            End With

            excelrowoutput = excelrowoutput + 1
            rowstring = Trim(Str(excelrowoutput))

            i = 0


            With ExcelObjectOutput
                .Sheets(1).Range("A" & rowstring & ":" & "AI" & rowstring).Font.Bold = True
                .Sheets(1).Range(colletters(i) & rowstring).value = "TimeStamp"
                i = i + 1
                .Sheets(1).Range(colletters(i) & rowstring).value = "ID"
                i = i + 1
                .Sheets(1).Range(colletters(i) & rowstring).value = "Name"
                i = i + 1
                .Sheets(1).Range(colletters(i) & rowstring).value = "BW"
                i = i + 1
                .Sheets(1).Range(colletters(i) & rowstring).value = "Contact Time"
                i = i + 1
                .Sheets(1).Range("A" & rowstring & ":" & "Z" & rowstring).Font.Italic = True
            End With
            excelrowoutput = excelrowoutput + 1
            testnew = False
        End If

        rowstring = Trim(Str(excelrowoutput))
        exceladdress = "A" & rowstring
        With ExcelObjectOutput
            .Sheets(1).Range(exceladdress).value = Date.Today
            ' ID, name and mass are only written when the athlete has a PlayerID; the date and
            ' contact time are always written.
            If Athlete(CurrentAthlete).PlayerID IsNot Nothing Then
                exceladdress = "B" & rowstring
                .Sheets(1).Range(exceladdress).value = Athlete(CurrentAthlete).PlayerID
                exceladdress = "C" & rowstring
                .Sheets(1).Range(exceladdress).value = Athlete(CurrentAthlete).Firstname & Athlete(CurrentAthlete).Surname
                exceladdress = "D" & rowstring
                .Sheets(1).Range(exceladdress).value = Format(Athlete(CurrentAthlete).Bodymass, "0.00")

            End If
        End With
        exceladdress = "E" & rowstring
        ' The displayed label text is stored, so the cell gets the same three-decimal value as the
        ' screen.
        ExcelObjectOutput.Sheets(1).Range(exceladdress).value = lblContactTime.Text

        exceladdress = "F" & rowstring
        exceladdress = colletters(i) & rowstring

        excelrowoutput = excelrowoutput + 1


    End Sub

    Private Sub frmContact_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        cmdCopy.Focus()
    End Sub

    Private Sub frmContact_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Width = 900
        Me.Height = 400
        ' Uses only MainForm's size, not its position. For example, a main form 1200 wide gives
        ' Left = 600 - 450 = 150.
        Me.Left = (MainForm.Width / 2) - (Me.Width / 2)
        Me.Top = (MainForm.Height / 2) - (Me.Height / 2)
        TimerContact.Enabled = True
        InitialiseCounters()
        testnew = True
        lastoff = -1

    End Sub

    Private Sub TimerContact_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerContact.Tick
        ' most recent signal very very error prone!!! so look for false signals
        ' limit allowed time between onsignal and off
        Static firstpass As Boolean
        ' Runs before the arrays are read, so the comparisons below see the timestamps after this
        ' step.
        ProcessFalseSignals(False)
        ' firstpass used to time out 'on' time after a while in case mobile forgets to take it off and doesn't interfere with an active reading
        If timeOFF(countOFF) <= timeON(countON) Then
            If firstpass = True Then
                starttime = timeGetTime
                firstpass = False
            End If

        End If

        ' When off equals on, both branches run and a zero reading is shown. For example, on at
        ' 5000 and off at 5230 gives 0.230.
        If timeOFF(countOFF) >= timeON(countON) Then
            lblContactTime.Text = Format((timeOFF(countOFF) - timeON(countON)) / 1000, "0.000")
            cmdCopy.Text = "&Save Trial"
            firstpass = True
        Else
            ' A live count in seconds since starttime, while no later off has arrived.
            lblContactTime.Text = Format((timeGetTime - starttime) / 1000, "0.000")

        End If


    End Sub
End Class
