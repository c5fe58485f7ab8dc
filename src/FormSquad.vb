Option Strict Off
Option Explicit On

Imports KMS.Functions
Friend Class FormSquad

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'This form is an MDI child.
		'This code simulates the VB6 
		' autoload and positioning features.
        Me.MdiParent = MainForm
		MainForm.Show
	End Sub

    Private Sub CommandEditSquadFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandEditSquadFile.Click

        ' The button caption doubles as the edit/refresh state, so it must match the caption set
        ' below and in the designer exactly.
        If CommandEditSquadFile.Text = "Edit Squad File" Then

            ' A bare name such as "squad.xls" gets ProgramDataDirectory prepended, because the
            ' shell open needs a full path.
            If InStr(SquadFileName, "\") = 0 And Not IO.Path.IsPathRooted(SquadFileName) Then
                ' there is no directory specified in the file name and the default KMS program data directory is used
                SquadFileName = ProgramDataDirectory & "\" & SquadFileName
            End If

            ' edits the current squad file in the default location.  Need to reload it in the software as it is loaded at startup
            ShellEx(SquadFileName, EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
            CommandEditSquadFile.Text = "Refresh Squad List"
        Else
            ' need to reset the list of athletes but maintain the currently selected athlete
            Dim chosen As Integer = ListAthletes.SelectedIndex
            If Not OpenExcelSquadFile() Then Exit Sub
            LoadListBox()
            CloseExcelSquadFile()
            If chosen < ListAthletes.Items.Count Then ListAthletes.SelectedIndex = chosen
            Me.Text = TrimPathFromFileName(SquadFileName)
            CommandEditSquadFile.Text = "Edit Squad File"
        End If

    End Sub

    Private Sub CommandNextAthlete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandNextAthlete.Click

        ' With no selection (-1) this moves to the first item. With an empty list, -1 < -1 fails
        ' and nothing happens.
        If ListAthletes.SelectedIndex < ListAthletes.Items.Count - 1 Then ListAthletes.SelectedIndex = ListAthletes.SelectedIndex + 1

    End Sub

    Private Sub CommandPreviousAthlete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandPreviousAthlete.Click

        If ListAthletes.SelectedIndex > 0 Then ListAthletes.SelectedIndex = ListAthletes.SelectedIndex - 1

    End Sub


    Public Sub CommandSelectSquadFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandSelectSquadFile.Click

        SelectandLoadSquadFile()

    End Sub

    Public Sub SelectandLoadSquadFile()

        CommonDialogOpenSquadFileOpen.InitialDirectory = ProgramDataDirectory
        CommonDialogOpenSquadFileOpen.ShowDialog()

        If CommonDialogOpenSquadFileOpen.FileName <> "" Then

            SquadFileName = CommonDialogOpenSquadFileOpen.FileName
            If Not OpenExcelSquadFile() Then Exit Sub
            LoadListBox()
            CloseExcelSquadFile()
            Me.Text = TrimPathFromFileName(SquadFileName)

        End If

    End Sub

    Private Sub FormSquad_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' If the file fails to open, the list stays empty and the title is not changed.
        If OpenExcelSquadFile() Then
            ' file opened correctly so get the number of athletes
            NumAthletes = CountAthletesInSquad()
            ReportStatus("Squad file loaded and number = " & Str(NumAthletes))
        Else
            ReportStatus("Error loading squad file")
            Exit Sub
        End If

        ' read the list of athletes from the file
        LoadListBox()
        CloseExcelSquadFile()
        'UPGRADE_WARNING: Couldn't resolve default property of object FileNameOnly(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Me.Text = TrimPathFromFileName(SquadFileName)
        ' Selecting the first entry makes the timer show "1 of N" straight after loading.
        If ListAthletes.Items.Count > 0 Then ListAthletes.SetSelected(0, True)

    End Sub

    Private Sub LoadListBox()
        Dim i As Short
        Dim TempString As String

        ' The list is cleared before the reload so entries are not duplicated.
        ListAthletes.Items.Clear()
        NumAthletes = CountAthletesInSquad()

        ' load the names of the athletes into the combo box
        For i = 1 To NumAthletes

            If Athlete(i).PlayerID = "" Then Athlete(i).PlayerID = ""
            If Athlete(i).Firstname = "" Then Athlete(i).Firstname = ""
            If Athlete(i).Surname = "" Then Athlete(i).Surname = ""
            'UPGRADE_WARNING: IsNothing has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
            If IsNothing(Athlete(i).Bodymass) Then Athlete(i).Bodymass = 0
            'UPGRADE_WARNING: Couldn't resolve default property of object Athlete(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            TempString = Athlete(i).PlayerID & " - " & Athlete(i).Firstname & " " & Athlete(i).Surname & " - " & Str(Athlete(i).Bodymass)
            ' List index i - 1 holds Athlete(i). Str puts a leading space on non-negative numbers,
            ' so an entry reads like "P1 - First Last -  72".
            ListAthletes.Items.Add((TempString))

        Next i

    End Sub

    Private Sub FormSquad_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Unchecks the main window's menu item so it reflects that this window is closed.
        MainForm.mnuSquad.Checked = False

    End Sub

    Private Sub TextSearchSquad_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextSearchSquad.Enter

        If TextSearchSquad.Text = "Enter search text" Then
            TextSearchSquad.Text = ""
            TextSearchSquad.ForeColor = ColorTranslator.FromOle(&H0)

        ElseIf TextSearchSquad.Text = "" Then
            TextSearchSquad.ForeColor = ColorTranslator.FromOle(&HC0C0C0)
            TextSearchSquad.Text = "Enter search text"
        End If

    End Sub

    Private Sub TextSearchSquad_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextSearchSquad.TextChanged

        ' this section executes whenever a character is entered in the search box
        If TextSearchSquad.Text <> "" Then
            FindAthlete()
            ' SelectedIndex is 0-based and -1 with no selection, so CurrentAthlete is the 1-based
            ' athlete number, or 0 when nothing matched.
            CurrentAthlete = ListAthletes.SelectedIndex + 1

        End If

    End Sub

    Private Sub TextSearchSquad_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextSearchSquad.Leave

    End Sub

    Function FindAthlete() As Short
        Dim i As Short

        ' need to go through the contents of the list box and researching for a matching string.
        ' functions similar case insenstitive trying to match the whole word but as you type in more
        For i = 0 To ListAthletes.Items.Count - 1
            ' InStr gives 0 when the text is absent, and any non-zero position counts as a match.
            ' LCase on both sides makes this a case-insensitive substring search, and the first
            ' match wins.
            If InStr(LCase(ListAthletes.Items(i)), LCase(TextSearchSquad.Text)) Then
                ListAthletes.SetSelected(i, True)
                Return i + 1
            Else
                If ListAthletes.SelectedIndex >= 0 Then ListAthletes.SetSelected(ListAthletes.SelectedIndex, False)
            End If

        Next i

        ' 0 means no entry matched, which includes an empty list.
        Return 0

    End Function

    Dim OldAthlete As Short                 ' used to track changes in the selected athlete
    Private Sub TimerUpdateSquadWindow_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerUpdateSquadWindow.Tick

        ' The selection is polled every 1000 ms rather than read on change, so the label and
        ' status bar can lag by up to a second.
        CurrentAthlete = ListAthletes.SelectedIndex + 1


        If CurrentAthlete <> OldAthlete Then OldAthlete = CurrentAthlete
        ' With Str's leading spaces, athlete 1 of 20 shows as " 1 of  20 in squad file".
        LabelNumberOfAthleteSelected.Text = Str(CurrentAthlete) & " of " & Str(NumAthletes) & " in squad file"


        ' update the current subject with calibration numbers in update event
        If My.Application.Info.Title = "Kinematic Measurement System" And NumAthletes > 0 And CurrentAthlete >= 1 Then
            ' CurrentAthlete - 1 maps the 1-based number back to the list index; the
            ' CurrentAthlete >= 1 test keeps index -1 out when nothing is selected.
            MainForm.ToolStripStatusLabelSubject.Text = ListAthletes.Items(CurrentAthlete - 1)
        End If

    End Sub

End Class
