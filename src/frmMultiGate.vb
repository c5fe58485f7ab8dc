' Times a run through a series of gates and shows each gate's cumulative time and segment speed,
' plus the run's average and maximum speed. Gate labels and distances come from an Excel workbook,
' or from five built-in gates when exceloutput is off. A timer polls ProcessFalseSignals(False)
' and then UpdateListview, which rebuilds the rows from the shared timeON/timeOFF arrays and calls
' CalculateSummary to read the summary back from the grid. Saving a trial copies the grid as text
' to the clipboard, optionally appends it to the Excel output sheet, and then calls PasteAndSave.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmMultiGate
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Summary values are recomputed from the grid text on every CalculateSummary call.
	''' </summary>
	Private totaltm As Single
	Private maxdistance As Single
	Private maxvel As Single
	Private avgvel As Single
	''' <summary>
	''' Set on load and cleared after the first Excel write, so the title and distance header rows
	''' go out only once per form load.
	''' </summary>
	Private testnew As Boolean
	Private gatecount As Short
	''' <summary>
	''' Set when the first ON event is seen and cleared by Reset; the live clock is shown only while
	''' it is set.
	''' </summary>
	Private started As Boolean
	
	Private Sub cmdLogTrial_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLogTrial.Click
		' Builds the clipboard text before the Excel write, so both use the same grid contents.
		cmdCopyResults_Click()
        If exceloutput Then
            WriteToExcel()
        End If
		PasteAndSave()
		cmdReset.Focus()
	End Sub
	
	Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
		' Clearing this lets the next first ON event take a fresh starttime.
		started = False
		lblAverageVelocity.Text = ""
		lblMaxVelocity.Text = ""
		lblTotalTime.Text = ""
		ListViewMultiGate.Clear()
		SetupListview()
		InitialiseCounters()
		' The timing grid on frmTimer is enabled again so a new trial can be captured after the
		' counters are cleared.
		frmTimer.TimingGrid.Enabled = True
		lblInstructions.Text = "Begin trial when ready"
		
		cmdProcessFalse.Enabled = True
		cmdProcessFalse.Focus()
		cmdLogTrial.Text = "&Save Trial"
	End Sub
	
	Private Sub CommandEditGateSetp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandEditGateSetp.Click
		
		' A bare file name is opened from ProgramDataDirectory, but unlike ReadGateSetupFile the
		' stored name is not rewritten.
		If InStr(GateSetupFile, "\") = 0 And Not IO.Path.IsPathRooted(GateSetupFile) Then
			ShellEx(ProgramDataDirectory & "\" & GateSetupFile, EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
		Else
			ShellEx(GateSetupFile, EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
		End If
	End Sub
	
	Private Sub CommandGateSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandGateSetup.Click
		
		CommonDialogOpenGateSetupOpen.DefaultExt = "*.xls"
		CommonDialogOpenGateSetupOpen.InitialDirectory = ProgramDataDirectory
		CommonDialogOpenGateSetupOpen.ShowDialog()
		
		' The workbook is only parsed when exceloutput is on; otherwise ReadGateSetupFile reloads
		' the five default gates.
		If CommonDialogOpenGateSetupOpen.FileName <> "" Then
			GateSetupFile = CommonDialogOpenGateSetupOpen.FileName
			ReadGateSetupFile()
			ListViewMultiGate.Clear()
			SetupListview()
			' Refills times for any signals already recorded, so the new distances are applied to
			' the current trial.
			UpdateListview()
            SaveConfig()
		End If
	End Sub
	
	Sub ReadGateSetupFile()
		
		Dim x As Short
		Dim exlApp As Object
		Dim exlWkbk As Object ' workbook
		Dim distancecell As Object
        ' Default gate setup parameters
        If exceloutput = False Then
            ' Defaults give gates labelled 1 to 5 at 10, 20, 30, 40 and 50 distance units.
            numgates = 5
            For x = 0 To numgates - 1
                gates(x).label = Str(x + 1)
                gates(x).distance = (x + 1) * 10
            Next x
            Exit Sub
        End If

		exlApp = CreateObject("Excel.Application")
		
		' A name with no backslash that is not a full path is taken as relative to
		' ProgramDataDirectory, and it is stored back as a full path.
		If InStr(GateSetupFile, "\") = 0 And Not IO.Path.IsPathRooted(GateSetupFile) Then
			GateSetupFile = ProgramDataDirectory & "\" & GateSetupFile
		End If
		Try
			
			exlWkbk = exlApp.Workbooks.Open(GateSetupFile)
            
            exlApp.Visible = False
			
			' Gates start at worksheet row 2 (row 1 is skipped); column 1 is the label and column
			' 2 is the distance.
			x = 0
			Do 
				gates(x).label = exlWkbk.Worksheets(1).Cells(x+2, 1).Value
				distancecell = exlWkbk.Worksheets(1).Cells(x+2, 2).Value
				gates(x).distance = Val(distancecell)
				x = x + 1
			Loop While Val(distancecell) > 0
			numgates = x - 1
		Catch myException As Exception
					MsgBox("Cannot load Gate file. Click 'Load Gate Setup' to locate manually" & vbCrLf & vbCrLf & myException.Message)
					exlApp.Quit()
					exlApp = Nothing
					Exit Sub
		End Try 
		
		' release resources
		
		exlApp.Quit()
		exlApp = Nothing
	End Sub
	
	Private Sub frmMultiGate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Gates must be loaded before the reset, because the reset rebuilds the rows from gates
		' and numgates.
		ReadGateSetupFile()
		cmdReset_Click(cmdReset, New System.EventArgs())
		testnew = True
	End Sub
	
	Private Sub cmdProcessFalse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProcessFalse.Click
		' Update1 is cleared first so that only a change made during ProcessFalseSignals(True)
		' triggers the redraw below.
		Update1 = False
		ProcessFalseSignals(True)
		
		If Update1 Then
			
			ListViewMultiGate.Clear()
			SetupListview()
			UpdateListview()
		End If
		' Pending UI messages are processed before the summary is read from the grid.
		System.Windows.Forms.Application.DoEvents()
		CalculateSummary()
		cmdLogTrial.Focus()
	End Sub
	
	Private Sub UpdateListview()
		
		' With no ON signals there is nothing to time, so the grid keeps its last state.
		If countON < 1 Then Exit Sub
		
		ListViewMultiGate.Clear()
		SetupListview()
		
		If countON = 1 And Not started Then
			started = True
			starttime = timeGetTime()
		End If
		
		If started Then
			
			' timeON(1) is the start signal and timeON(k + 1) is gate k, so numgates + 1 ON events
			' mean every gate has been crossed; after that the label shows the fixed total instead
			' of the running clock.
			If countON < numgates + 1 Then
				lblInstructions.Text = Format((timeGetTime() - starttime) / 1000, "0.00")
			Else
				lblInstructions.Text = Format((timeON(numgates + 1) - timeON(1)) / 1000, "0.00")
			End If
		End If
		
		Dim distance As Single
		Dim interval As Single
		Dim lvcount As Short
		Dim lvend As Short
		
		' If the first beam was broken for 3000 ms or less, timing starts at its ON event;
		' otherwise it starts at its OFF event, i.e. when the subject left the start gate.
		If timeOFF(1) - timeON(1) <= 3000 Then
			If started Then
				
				If countON < numgates + 1 Then
					lblInstructions.Text = Format((timeGetTime() - starttime) / 1000, "0.00")
				Else
					lblInstructions.Text = Format((timeON(numgates + 1) - timeON(1)) / 1000, "0.00")
				End If
			End If
			
			If countON > 0 Then lblInstructions.Text = lblInstructions.Text & vbCrLf & "ON start"
			lvend = ListViewMultiGate.Items.Count
			
			For lvcount = 1 To lvend
				
				' Only rows whose gate has been reached are filled; row k needs countON of at
				' least k + 1.
				If lvcount > countON - 1 Then Exit For
				If lvcount = 1 Then
					distance = Val(ListViewMultiGate.Items.Item(0).SubItems.Item(1).Text)
					interval = timeON(2) - timeON(1)
				Else
					' Speed uses the segment between this gate and the previous one; with
					' distances 10 and 20 and ON times 0, 2000 and 3500 ms, row 1 gives 10 / 2.0 =
					' 5.000 and row 2 gives 10 / 1.5 = 6.667.
					distance = Val(ListViewMultiGate.Items.Item(lvcount - 1).SubItems.Item(1).Text) - Val(ListViewMultiGate.Items.Item(lvcount - 2).SubItems.Item(1).Text)
					interval = timeON(lvcount + 1) - timeON(lvcount)
				End If
				
				ListViewMultiGate.Items.Item(lvcount - 1).SubItems.Item(2).Text = FormatToSecs(timeON(lvcount + 1) - timeON(1))
				ListViewMultiGate.Items.Item(lvcount - 1).SubItems.Item(3).Text = Format((distance / (interval / 1000)), "##.000")
				
				
			Next lvcount
		Else
			
			
			If started Then
				
				If countON < numgates + 1 Then
					lblInstructions.Text = Format((timeGetTime() - starttime) / 1000, "0.00")
				Else
					lblInstructions.Text = Format((timeON(numgates + 1) - timeOFF(1)) / 1000, "0.00")
				End If
			End If
			
			If countOFF > 0 Then lblInstructions.Text = lblInstructions.Text & vbCrLf & "OFF start"
			
			lvend = ListViewMultiGate.Items.Count
			
			For lvcount = 1 To lvend
				
				If lvcount > countON - 1 Then Exit For
				If lvcount = 1 Then
					distance = Val(ListViewMultiGate.Items.Item(0).SubItems.Item(1).Text)
					' In OFF-start mode only the first segment and the cumulative times are
					' measured from timeOFF(1); later segments still use consecutive ON times.
					interval = timeON(2) - timeOFF(1)
				Else
					distance = Val(ListViewMultiGate.Items.Item(lvcount - 1).SubItems.Item(1).Text) - Val(ListViewMultiGate.Items.Item(lvcount - 2).SubItems.Item(1).Text)
					interval = timeON(lvcount + 1) - timeON(lvcount)
				End If
				ListViewMultiGate.Items.Item(lvcount - 1).SubItems.Item(2).Text = FormatToSecs(timeON(lvcount + 1) - timeOFF(1))
				ListViewMultiGate.Items.Item(lvcount - 1).SubItems.Item(3).Text = Format((distance / (interval / 1000)), "##.000")
			Next lvcount
		End If
		
		CalculateSummary()
		
	End Sub

    ''' <summary>
    ''' The Do loop runs at least once, so one row appears even when numgates is 0; each column gets
    ''' a quarter of the list width.
    ''' </summary>
    Sub SetupListview()
        Dim EndItem As Short
        Dim liString(4) As String
        Dim li As Windows.Forms.ListViewItem

        ListViewMultiGate.Clear()
        Dim colWidth As Integer = CInt(ListViewMultiGate.Width / 4)
        ListViewMultiGate.Columns.Add("Gate No.", colWidth, HorizontalAlignment.Right)
        ListViewMultiGate.Columns.Add("Distance", colWidth, HorizontalAlignment.Left)
        ListViewMultiGate.Columns.Add("Time", colWidth, HorizontalAlignment.Left)
        ListViewMultiGate.Columns.Add("Speed", colWidth, HorizontalAlignment.Left)

        EndItem = 0
        Do
            liString(0) = gates(EndItem).label
            liString(1) = gates(EndItem).distance
            liString(2) = " "
            liString(3) = " "
            li = New ListViewItem(liString)
            ListViewMultiGate.Items.Add(li)
            EndItem = EndItem + 1
        Loop Until EndItem > numgates - 1
    End Sub

    Private Sub CalculateSummary()
        Dim icount As Short
        Dim numitems As Short

        numitems = ListViewMultiGate.Items.Count
        If numitems = 0 Then Exit Sub
        maxvel = 0
        For icount = 0 To numitems - 1
            ' Blank speed cells parse as 0, so rows that are not yet reached do not affect the
            ' maximum.
            If maxvel <= Val(ListViewMultiGate.Items.Item(icount).SubItems.Item(3).Text) Then
                maxvel = Val(ListViewMultiGate.Items.Item(icount).SubItems.Item(3).Text)
            End If
        Next icount
        ' Average speed is the last gate's distance divided by the value parsed from the last
        ' row's time cell; until the last gate is reached that cell is blank, totaltm is 0 and the
        ' average shows 0.
        maxdistance = Val(ListViewMultiGate.Items.Item(numitems - 1).SubItems.Item(1).Text)
        totaltm = Val(ListViewMultiGate.Items.Item(numitems - 1).SubItems.Item(2).Text)
        If totaltm <> 0 Then
            avgvel = maxdistance / totaltm
        Else
            avgvel = 0
        End If
        If gatecount = 199 Then gatecount = 0
        LabelGateCount.Text = Format(gatecount, "0")
        lblAverageVelocity.Text = Format(avgvel, "##.00")
        lblMaxVelocity.Text = Format(maxvel, "##.00")
        lblTotalTime.Text = Format(totaltm, "##.000")
    End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
	
	Private Sub cmdCopyResults_Click()
		Dim outputresults As String
		Dim i As Short
		
		outputresults = "Multiple Gate Test" & vbCrLf
		outputresults = outputresults & "Date: " & VB.Format(VB.DateAndTime.Today, "Long Date") & " Time: " & VB.Format(VB.DateAndTime.TimeOfDay, "Medium Time") & vbCrLf
		' Subject details come from the currently selected athlete record, with mass in massunit.
		outputresults = outputresults & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & "     " & "Mass: " & VB.Format(Athlete(CurrentAthlete).Bodymass, "0.00") & " " & massunit & vbCrLf & vbCrLf
		
		outputresults = outputresults & "Gate" & vbTab & "Dist." & vbTab & "Time" & vbTab & "Speed" & vbCrLf
		' One tab-separated line per gate, in grid order.
		For i = 0 To ListViewMultiGate.Items.Count - 1
			outputresults = outputresults & ListViewMultiGate.Items.Item(i).SubItems.Item(0).Text & vbTab
			outputresults = outputresults & ListViewMultiGate.Items.Item(i).SubItems.Item(1).Text & vbTab
			outputresults = outputresults & ListViewMultiGate.Items.Item(i).SubItems.Item(2).Text & vbTab
			outputresults = outputresults & ListViewMultiGate.Items.Item(i).SubItems.Item(3).Text & vbTab & vbCrLf
		Next i
		
		outputresults = outputresults & vbCrLf & "average velocity = " & lblAverageVelocity.Text & vbCrLf
		outputresults = outputresults & "maximum velocity = " & lblMaxVelocity.Text
		outputresults = outputresults & vbCrLf & vbCrLf
		My.Computer.Clipboard.Clear()
		My.Computer.Clipboard.SetText(outputresults)
	End Sub
	
    Private Sub WriteToExcel()

        Dim i As Short
        Dim Acell As String
        Dim colTemp() As String
        Acell = "A1"
        ' colTemp(0) is column A, so gate i goes in colTemp(i + 1): gate 0 in B, gate 1 in C, and
        ' so on up to FZ.
        colTemp = Split("A B C D E F G H I J K L M N O P Q R S T U V W X Y Z AA AB AC AD AE AF AG AH AI AJ AK AL AM AN AO AP AQ AR AS AT AU AV AW AX AY AZ BA BB BC BD BE BF BG BH BI BJ BK BL BM BN BO BP BQ BR BS BT BU BV BW BX BY BZ CA CB CC CD CE CF CG CH CI CJ CK CL CM CN CO CP CQ CR CS CT CU CV CW CX CY CZ DA DB DC DD DE DF DG DH DI DJ DK DL DM DN DO DP DQ DR DS DT DU DV DW DX DY DZ EA EB EC ED EE EF EG EH EI EJ EK EL EM EN EO EP EQ ER ES ET EU EV EW EX EY EZ FA FB FC FD FE FF FG FH FI FJ FK FL FM FN FO FP FQ FR FS FT FU FV FW FX FY FZ")


        Dim RowToWrite As String

        If testnew Then

            ' Starting from excelrowoutput = 0, the title goes in row 1, the Name and distance
            ' header in row 2, and the first trial in row 3, leaving the counter at 4.
            excelrowoutput = excelrowoutput + 1
            RowToWrite = Trim(Str(excelrowoutput))


            ExcelObjectOutput.Sheets(1).Range("A" & RowToWrite).Value = "MultiGate Testing on " & VB.Format(VB.DateAndTime.Today, "Long Date")
            excelrowoutput = excelrowoutput + 1
            RowToWrite = Trim(Str(excelrowoutput))


            ExcelObjectOutput.Sheets(1).Range("A" & RowToWrite).Value = "Name"
            ExcelObjectOutput.Sheets(1).Range("A" & RowToWrite & ":FZ" & RowToWrite).Font.Bold = True
            ExcelObjectOutput.Sheets(1).Range("A" & RowToWrite & ":FZ" & RowToWrite).Font.Italic = True
            ' make a column for each gate number in the test

            For i = 0 To ListViewMultiGate.Items.Count - 1
                ' The header row holds each gate's distance above that gate's time column.
                ExcelObjectOutput.Sheets(1).Range(colTemp(i + 1) & RowToWrite).Value = ListViewMultiGate.Items.Item(i).SubItems.Item(1).Text
            Next i

            excelrowoutput = excelrowoutput + 1
        End If

        RowToWrite = Trim(Str(excelrowoutput))

        Acell = "A" & RowToWrite


        ExcelObjectOutput.Sheets(1).Range(Acell).Value = Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname

        For i = 0 To ListViewMultiGate.Items.Count - 1
            Acell = colTemp(i + 1) & RowToWrite
            ' The time cells are written as the grid's text, as shown.
            ExcelObjectOutput.Sheets(1).Range(Acell).Value = ListViewMultiGate.Items.Item(i).SubItems.Item(2).Text
        Next i
        testnew = False
        excelrowoutput = excelrowoutput + 1
    End Sub
	
	Private Sub TimerUpdate_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerUpdate.Tick
		' The polling path does the same work as Process False without its explicit redraw: the
		' signals are handled first, then the grid is rebuilt from the updated counts.
		ProcessFalseSignals(False)
		UpdateListview()
	End Sub
End Class
