''' <summary>
''' Loads a squad of athletes from an Excel workbook into the shared Athlete array and the squad
''' form's list box, lets the user search the list and pick an athlete, and creates or closes a
''' separate Excel workbook for output. Every Excel call is late-bound through Object variables
''' created with CreateObject. Both places that load the squad call OpenExcelSquadFile, then
''' LoadListBox, then CloseExcelSquadFile. That order matters because LoadListBox reads cells,
''' through CountAthletesInSquad and ReadAthleteInfo, from the sheet that the open step sets and the
''' close step quits. A bare squad file name is resolved against ProgramDataDirectory before it is
''' opened.
''' </summary>
Module KMSExcelFunctions
    '
    Public Sub OpenSquadFile()
        '
        ' Set the file dialog parameters
        '
        MainForm.OpenFileDialogSquad.InitialDirectory = DataDirectory       ' Set the select file directory to the open file/KMS directory
        MainForm.OpenFileDialogSquad.Filter = "Excel files (*.xl*)|*.xl*|All files (*.*)|*.*" ' Set the filter for the file selection
        MainForm.OpenFileDialogSquad.FileName = ""                          ' Clear the filename
        MainForm.OpenFileDialogSquad.ShowDialog()                       ' Show the dialog
        '
        If MainForm.OpenFileDialogSquad.FileName = "" Then Exit Sub
        SquadFileName = MainForm.OpenFileDialogSquad.FileName                   ' Get the name of the file to be opened
        '
        ' Check if the file is in the KMS directory or the data directory
        '
        If Not OpenExcelSquadFile() Then Exit Sub
        If InStr(SquadFileName, "\") = 0 And Not IO.Path.IsPathRooted(SquadFileName) Then SquadFileName = ProgramDataDirectory & "\" & SquadFileName
        Call LoadListBox()
        ' LoadListBox has already copied every row into Athlete, so quitting the hidden Excel
        ' instance here leaves the list and the array usable with no workbook open.
        Call CloseExcelSquadFile()
        FormSquad.Text = TrimPathFromFileName(SquadFileName)
    End Sub
    '

    ' ***********************************************************************************************************
    ' Build the athlete listbox
    ' ***********************************************************************************************************
    '
    Private Sub LoadListBox()
        Dim entry As String
        Dim count As Integer
        '
        FormSquad.ListAthletes.Items.Clear()
        NumAthletes = CountAthletesInSquad()
        ' CountAthletesInSquad returns 0 when sheet row 2 is blank, so this message appears and
        ' the list stays empty.
        If NumAthletes < 1 Then
            MsgBox("Squad file not found, or there is a problem with the file or there are no valid entries. Select a valid squad file to continue")
        Else
            For count = 1 To NumAthletes
                ' Blank text fields are written back into Athlete as "NA", so any later reader of
                ' the array sees "NA" rather than an empty string.
                If Athlete(count).PlayerID = "" Then Athlete(count).PlayerID = "NA"
                If Athlete(count).Firstname = "" Then Athlete(count).Firstname = "NA"
                If Athlete(count).Surname = "" Then Athlete(count).Surname = "NA"
                If Athlete(count).Bodymass = 0 Then Athlete(count).Bodymass = 0
                If Athlete(count).BodyHeight = 0 Then Athlete(count).BodyHeight = 0
                ' Str puts a leading space before a non-negative number, so a mass of 70.5 appears
                ' as " 70.5" and the list shows two spaces after each " - " separator.
                entry = Athlete(count).PlayerID & " - " & Athlete(count).Firstname & " " & Athlete(count).Surname & " - " & Str(Athlete(count).Bodymass) & " - " & Str(Athlete(count).BodyHeight)
                FormSquad.ListAthletes.Items.Add(entry)
            Next count
        End If
    End Sub
    '
    ' ***********************************************************************************************************
    ' Sub used to edit/refresh the athlete listbox
    ' ***********************************************************************************************************
    '

    Public Sub EditSquadFile()
        '
        ' Display the excel file and then redisplay the listbox
        '
        If FormSquad.CommandEditSquadFile.Text = "Edit Squad File" Then
            If InStr(SquadFileName, "\") = 0 And Not IO.Path.IsPathRooted(SquadFileName) Then SquadFileName = ProgramDataDirectory & "\" & SquadFileName
            System.Diagnostics.Process.Start(SquadFileName)
            FormSquad.CommandEditSquadFile.Text = "Refresh Squad List"
        Else
            ' If the file cannot be reopened, the caption stays "Refresh Squad List", so the next
            ' click tries the reload again instead of reopening the file for editing.
            If Not OpenExcelSquadFile() Then Exit Sub
            LoadListBox()
            CloseExcelSquadFile()
            FormSquad.CommandEditSquadFile.Text = "Edit Squad File"
        End If
    End Sub
    '
    ' ***********************************************************************************************************
    ' Sub to adjust the search box text if it gets the search focus
    ' ***********************************************************************************************************
    '

    Public Sub SquadSearchGotFocus()
        ' Text equal to the placeholder is treated as the placeholder. Focus clears it and turns
        ' the text black, while an empty box gets the grey placeholder back.
        If FormSquad.TextSearchSquad.Text = "Enter search text" Then
            FormSquad.TextSearchSquad.Text = ""
            FormSquad.TextSearchSquad.ForeColor = Color.Black
        Else
            If FormSquad.TextSearchSquad.Text = "" Then
                FormSquad.TextSearchSquad.ForeColor = Color.LightGray
                FormSquad.TextSearchSquad.Text = "Enter search text"
            End If
        End If
    End Sub
    '
    ' ***********************************************************************************************************
    ' Sub that loads default text
    ' ***********************************************************************************************************
    '
    Public Sub SquadListLostFocus()
        ' This resets the box to the grey placeholder whatever it contained, so any typed search
        ' is discarded when focus leaves.
        FormSquad.TextSearchSquad.ForeColor = Color.LightGray
        FormSquad.TextSearchSquad.Text = "Enter search text"
    End Sub
    '
    ' ***********************************************************************************************************
    ' Sub to search the listbox as characters are entered
    ' ***********************************************************************************************************
    '

    Public Sub SquadSearchStringChanged()
        ' The returned position is discarded here; only the selection that FindAthlete makes is
        ' used.
        FindAthlete()
    End Sub
    '
    ' ***********************************************************************************************************
    ' Function that searches for an athete matching the string entered
    ' ***********************************************************************************************************
    '
    Public Function FindAthlete() As Integer
        ' The search is case-insensitive and the first item containing the text wins. The result
        ' is 1-based so it matches the Athlete index, and it is 0 when no item matches. An empty
        ' search string makes InStr return 1 for any non-empty item, so the first athlete is
        ' selected.
        Dim counter As Integer
        '
        For counter = 0 To FormSquad.ListAthletes.Items.Count - 1
            ' InStr returns the match position or 0, and the If converts that number to Boolean,
            ' so any position above 0 counts as a match.
            If InStr(LCase(FormSquad.ListAthletes.Items(counter)), LCase(FormSquad.TextSearchSquad.Text)) Then
                FormSquad.ListAthletes.SetSelected(counter, True)
                Return counter + 1
            End If
        Next
        Return 0
    End Function
    '
    ' ***********************************************************************************************************
    ' Sub to do somthing when an athlete is selected from the listbox
    ' ***********************************************************************************************************
    '

    Public Sub SquadListIndexChanged()
        '
        ' Set the currently selected athlete
        '
        CurrentAthlete = FormSquad.ListAthletes.SelectedIndex + 1
    End Sub
    '
    ' ***********************************************************************************************************
    ' This function creates a new testing file
    ' ***********************************************************************************************************
    '
    Public Sub SetupExcelKMS()
        '
        If exceloutput = False Then Exit Sub
        ' Nothing is created unless exceloutput is True. This starts its own Excel instance,
        ' separate from the hidden one used for the squad file.
        ExcelObjectOutput = CreateObject("excel.application")
        ExcelObjectOutput.Workbooks.Add()
        ExcelObjectOutput.sheets(1).name = "Kinematic Measurement System"
        '
        Call ReportStatus("Excel loaded and ready for data entry")
        '
        If ExcelObjectOutput Is Nothing Then
            Call ReportStatus("There was a problem loading Microsoft Excel")
            MsgBox("Error encountered: Excel spreadsheet could not be created.")
        Else
            Call ReportStatus("Microsoft Excel spreadsheet has been successfully created")
            ' Making the instance visible lets the user watch the workbook as it is filled.
            ExcelObjectOutput.Visible = True
        End If
        Exit Sub
    End Sub

    Public Sub CleanUpExcel()
        ' After a Quit, the object is set to Nothing, so a second call only reports that no Excel
        ' object exists.
        If exceloutput = True Then
            If ExcelObjectOutput Is Nothing Then
                Call ReportStatus("Microsoft Excel object not created")
            Else
                Call ReportStatus("Microsoft Excel has been loaded successfully")
                ExcelObjectOutput.Quit()
                ExcelObjectOutput = Nothing
            End If
        End If
    End Sub
    '
    ' ***********************************************************************************************************
    ' Open an excel file containing the information on athleteID, firstname, surname, bodyweight and height
    ' ***********************************************************************************************************
    '

    Public Function OpenExcelSquadFile() As Boolean
        '
        ' Show appropriate message in case of error
        '
        Call ReportStatus("Looking for squad file: " & SquadFileName)
        '
        ' Check if the squad file is in the data directory or the KMS directory
        '
        ' Open the excel file
        '
        If InStr(SquadFileName, "\") = 0 And Not IO.Path.IsPathRooted(SquadFileName) Then SquadFileName = ProgramDataDirectory & "\" & SquadFileName
        ' Dir returns "" when no file matches. That branch has no Return, so the function ends
        ' with its default result of False.
        If FileSystem.Dir(SquadFileName, FileAttribute.Normal) = "" Then
            Call ReportStatus("Unable to find squad file: " & SquadFileName)
            MsgBox("Unable to find squad file: " & SquadFileName & vbCrLf & "Please Click 'Open Squad File' and browse the folders to find the squad file (e.g. Squad.xls).", MsgBoxStyle.Information, "Find squad file")
        Else
            ' Each successful open starts a new hidden Excel instance, so every success must be
            ' followed by CloseExcelSquadFile to quit it.
            xlSquad = CreateObject("Excel.Application")
            Try
                xlSquadWbook = xlSquad.Workbooks.Open(SquadFileName)
                xlSquad.Visible = False
                ' The instance is new, so its first workbook is the file just opened, and reading
                ' always uses that workbook's first worksheet.
                xlSquadSheet = xlSquad.Workbooks(1).Worksheets(1)
                xlSquadSheet.Select()
                Return True
            Catch ex As Exception
                Call ReportStatus("Error opening squad file: " & SquadFileName)
                xlSquad.Quit()
                xlSquad = ""
                Return False
            End Try
        End If
    End Function
    '
    ' ***********************************************************************************************************
    ' Function to count athletes in a spreadsheet and load them into an array
    ' ***********************************************************************************************************
    '

    Public Function CountAthletesInSquad() As Integer
        ' Athlete index n is read from sheet row n + 1, which skips a header row. Reading stops at
        ' the first row where ID, first name and surname are blank and mass is 0; height is
        ' ignored in that test. For example, with rows 2 to 4 filled and row 5 blank, count reads
        ' indexes 1 to 4, ends at 5 and returns 5 - 2 = 3.
        Dim count As Integer
        '
        count = 1
        '
        Cursor.Current = Cursors.WaitCursor
        Do
            ReadAthleteInfo(count)
            count = count + 1
        Loop Until Athlete(count - 1).PlayerID = "" And Athlete(count - 1).Firstname = "" And Athlete(count - 1).Surname = "" And Athlete(count - 1).Bodymass = 0
        Cursor.Current = Cursors.Default
        Return count - 2
    End Function
    '
    ' ***********************************************************************************************************
    ' Sub to read in specific subject information from the squad file
    ' ***********************************************************************************************************
    '
    Public Sub ReadAthleteInfo(ByVal count As Integer)
        Dim cellvalue As Object
        '
        Athlete(count).PlayerID = xlSquadSheet.Cells((count + 1), 1).value
        Athlete(count).Firstname = xlSquadSheet.Cells((count + 1), 2).value
        Athlete(count).Surname = xlSquadSheet.Cells((count + 1), 3).value
        cellvalue = xlSquadSheet.Cells((count + 1), 4).value
        ' Val reads the leading number from the cell, so text such as "72kg" gives 72 and text
        ' that does not start with a number gives 0.
        Athlete(count).Bodymass = Val(cellvalue)
        cellvalue = xlSquadSheet.Cells((count + 1), 5).value
        Athlete(count).BodyHeight = Val(cellvalue)
    End Sub
    '
    ' ***********************************************************************************************************
    ' Closer the squad excel file
    ' ***********************************************************************************************************
    '

    Public Sub CloseExcelSquadFile()
        ' This needs xlSquad to have been set by a successful OpenExcelSquadFile. It quits that
        ' hidden instance and drops the references to it.
        xlSquad.Quit()
        xlSquad = Nothing
        xlSquadWbook = Nothing
    End Sub
    '
    ' ***********************************************************************************************************
    ' Get the excel version
    ' ***********************************************************************************************************
    '
    Public Function ReportExcelVersion() As String
        Dim ExcelObject As Object
        '
        On Error Resume Next
        '
        ExcelObject = CreateObject("Excel.Application")
        ReportExcelVersion = ExcelObject.version
        ExcelObject = Nothing
    End Function

End Module
