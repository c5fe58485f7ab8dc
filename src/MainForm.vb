''' <summary>
''' The main MDI window of the measurement program. On load it finds the program data folder and
''' reads the configuration, optionally imports registry settings, opens the results document,
''' decides whether Excel output can be used, and then opens whichever input interfaces the settings
''' select (serial, XPV6+ or Bluetooth). The menu handlers do three jobs: they open test windows
''' after setting shared test-mode flags, they show or hide helper windows by keeping each menu
''' item's Checked state in step with visibility, and they open and save the single rich-text
''' document held in frmDocument. State is shared through program-wide variables such as
''' DocumentFileName, exceloutput and the input flags, which the load sequence sets and the other
''' handlers read. Closing the form, or choosing Exit, saves the configuration and releases Excel
''' and the XPV6+ link.
''' </summary>
Friend Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start-up runs in a fixed order: locate files, read the config, apply registry settings, run
    ''' the first-run dialog, save the config, set up the document, check Excel, set the menus, and
    ''' only then open the hardware interfaces and start the polling timers. ReadConfig must come
    ''' early because nearly every later step branches on flags it sets.
    ''' </summary>
    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' A False result only produces a message. Loading carries on, so the later steps still run
        ' with whatever ReadConfig could find.
        If FindProgramFolder() = False Then
            MsgBox("KMS cannot find critical systems files and cannot resolve the problem. Please contact Contoso Sports", MsgBoxStyle.Critical, "Cannot find required system files")
        End If

        'Read the config file into variables in memory
        ReadConfig()

        ReportStatus("Program data folder: " & KMSDeclares.ProgramDataDirectory)

        ' Dir returns an empty string when nothing matches the path, and every file-existence test
        ' in this form relies on that.
        If Dir(KMSDeclares.ConfigFile) = "" Then
            ReportStatus("Configuration file has NOT been found at " & KMSDeclares.ConfigFile)
        Else
            ReportStatus("Configuration file has been FOUND at " & KMSDeclares.ConfigFile)
        End If


        ' This second test looks for KMSConfig.ini in the program data folder itself, which need
        ' not be the same path as ConfigFile. When it is missing, FindProgramFolder is given
        ' another attempt, and the message appears only if that attempt also fails.
        If Dir(KMSDeclares.ProgramDataDirectory & "\KMSConfig.ini") = "" Then
            ReportStatus("Checking configuration file again at " & KMSDeclares.ConfigFile)
            If FindProgramFolder() = False Then
                'Windows Vista and 7 make it extremely difficult to save ini files to Program Files directories. KMS 4.4.0 moves ini file to 
                'Windows Application Data files. Older copies of KMS have stored the ini in the Program Directories.  Vista and 7 thus make it difficult to get KMS to see that ini file.
                'Also, upgrades to KMS using the 'setup' program do not move the ini to the correct Windows directory.
                MsgBox("KMS cannot find critical systems files and cannot resolve the problem. Please contact Contoso Sports", MsgBoxStyle.Critical, "Cannot find required system files")
            End If
        End If

        ReportStatus(vbCrLf & vbCrLf & "=======================")

        ' The date and time give each load session its own header in the status log after the
        ' separator line.
        ReportStatus("KMS Program Loading Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time"))

        ReportStatus("Loading " & KMSDeclares.ProgramDataDirectory & "\KMSConfig.ini")

        ReportStatus("System configuration loaded")

        'If running Vista and, if a registry entry is present, then read the App info from there
        If FirstTimeVistaCompatibleRun = True Then
            ' FirstTimeVistaCompatibleRun is cleared in both branches, whether or not registry
            ' settings exist. Because of that, the import is tried at most once in this session,
            ' and the cleared value is already in memory when SaveConfig runs below.
            ReportStatus("First time Vista compatible KMS has been run")
            If UsingRegistry() = True Then
                'Read information from registry
                ReportStatus("Reading existing settings from the registry")
                ' This runs after ReadConfig, so any values read from the registry replace those
                ' loaded from the ini file.
                ReadConfigFromRegistry()
                FirstTimeVistaCompatibleRun = False
            Else
                FirstTimeVistaCompatibleRun = False
            End If
        End If

        'Check if the config file is present
        If Dir(ProgramDataDirectory & "\KMSConfig.ini") = "" Then
            ' The ini check is repeated after the registry step. As before, FindProgramFolder gets
            ' another chance, and only its failure shows the critical message.
            ReportStatus("Checking configuration file again at " & KMSDeclares.ConfigFile)

            If FindProgramFolder() = False Then
                'Windows Vista and 7 make it extremely difficult to save ini files to Program Files directories. KMS 4.4.0 moves ini file to 
                'Windows Application Data files. Older copies of KMS have stored the ini in the Program Directories.  Vista and 7 thus make it difficult to get KMS to see that ini file.
                'Also, upgrades to KMS using the 'setup' program do not move the ini to the correct Windows directory.
                MsgBox("KMS cannot find critical systems files and cannot resolve the problem. Please contact Contoso Sports", MsgBoxStyle.Critical, "Cannot find required system files")
            End If
        End If

        ' ShowDialog is modal, so the rest of loading waits until the first-run window is closed.
        ' The settings changed there are therefore in place before SaveConfig and the interface
        ' setup.
        If firsttime = True Then
            frmFirstTime.ShowDialog()
        End If

        ' SaveConfig is placed after the registry import and the first-run dialog, so it sees the
        ' values both of them may have changed.
        SaveConfig()

        FormSystemStatus.Show()

        'Setup the document window
        On Error GoTo DocSetupError
        ' "NewDocument" is the marker for a document with no file behind it. It is also used as
        ' the window title in that case.
        If DocumentFileName = "NewDocument" Then
            frmDocument.Text = "NewDocument"
            frmDocument.Show()
            ReportStatus("New document created")
        Else
            ' If the remembered path no longer exists, an empty document opens quietly. Only an
            ' error raised while loading an existing file reaches the message at DocSetupError.
            If Dir(DocumentFileName) <> "" Then
                frmDocument.Text = DocumentFileName
                frmDocument.Show()
                ' Load file contents
                'This makes sure the text is placed in the right place
                frmDocument.RichTextBox.LoadFile(DocumentFileName, System.Windows.Forms.RichTextBoxStreamType.RichText)
                'Cursor to end of file
                frmDocument.RichTextBox.SelectionStart = Len(frmDocument.RichTextBox.Text)
                ' Setting SavedChanges to True right after loading marks the loaded text as
                ' unchanged.
                frmDocument.SavedChanges = True
            Else
                'Let's allow typing into the Project for the New Document
                frmDocument.Text = "NewDocument"
                frmDocument.Show()
            End If
        End If
' Control reaches this label in two ways: by falling through after a successful setup, or by
' jumping here on an error. Err.Number is what tells the two apart; it is non-zero only after a
' failed load.
DocSetupError:
        ' An error loading the remembered document leaves a new, empty document in its place.
        If Err.Number <> 0 Then
            MsgBox("Error opening RTF Document File " & DocumentFileName)
            DocumentFileName = "NewDocument"
            frmDocument.Text = "NewDocument"
        End If
        ' This switches the error handler off, so errors in the Excel and interface steps below
        ' are raised normally instead of being taken as document-loading errors.
        On Error GoTo 0

        DetectAndAdjustForOS() 'Detect whether this is a new or old Operating System, and enable or disable the Excel interface accordingly

        ' Two separate checks can turn Excel output off: the operating-system check here and the
        ' installation check below. Excel is set up only if exceloutput is still True after both.
        If NTOS = False Then
            exceloutput = False
            MsgBox("Excel output function not available for this version of Windows and/or Excel.  Function has been disabled.", MsgBoxStyle.Information, "Data output to Microsoft Excel not available")
        End If

        'Check for installation of Microsoft excel and find version number
        excelversion = ReportExcelVersion()
        ' ReportExcelVersion gives an empty string when no Excel installation is found, and that
        ' empty string is the only case that disables output here.
        If excelversion = "" Then
            exceloutput = False
            MsgBox("Excel does not appear to be installed on this computer. Spreadsheet output has been disabled")
            ReportStatus("Microsoft Excel not found")
        End If
        'Load and open Excel application if required*****************************************************
        If exceloutput = True Then 'exceloutput is set in Main or config file
            ' When Excel is in use, the squad window is shown and its menu item is checked.
            ' Otherwise the squad menu item is disabled, so the window cannot be toggled on
            ' without Excel.
            SetupExcelKMS()
            FormSquad.Show()
            mnuSquad.Checked = True
        Else
            mnuSquad.Checked = False
            mnuSquad.Enabled = False
        End If

        ' ScreenSwitchStatus and exiting are reset on every start, so values left from a previous
        ' session have no effect.
        ScreenSwitchStatus = False
        Call SetupMenuOptions()

        exiting = False

        ' The serial interface is opened first, and its system information is read only if the
        ' port actually opened. If it did not open, XPVersion keeps whatever value it already
        ' held.
        If serialinput = True Then
            'get the interface connected and determine its version number
            frmTimer.OpenSerialPort()
            If frmTimer.SerialPort.IsOpen Then GetXPSystemInfo()
            ' Both an empty version and "NOXP" are stored as "NOXP", so later code needs to test
            ' only one value to know that no XPV4-or-later interface was found.
            If XPVersion = "NOXP" Or XPVersion = "" Then
                MsgBox("XP Version 4 or later interface has not been detected. KMS will use XPV3 interface (if available)", MsgBoxStyle.OkOnly, "XPV4 or later interface NOT detected")
                XPVersion = "NOXP"
            Else
                MsgBox(XPSystemInfo, MsgBoxStyle.OkOnly, "XP Interface Detected")
            End If
        End If

        ' The XPV6+ link is opened independently of the serial path, so both can be selected at
        ' the same time.
        If XPV6PlusInput = True Then frmTimer.OpenXPV6Plus()

        If BlueToothInput = True Then
            OpenBluetoothPort()
            ' The "z" message is sent only when comport holds a value after OpenBluetoothPort.
            If comport <> Nothing Then
                BluetoothSendMessage("z")
            End If
        End If


        ' The polling timers start only if at least one input interface is selected.
        ' TimerCheckComms acts only on Bluetooth, while frmTimer's TimerCheckInput is also started
        ' here for the serial and XPV6+ paths.
        If serialinput = True Or XPV6PlusInput = True Or BlueToothInput = True Then
            TimerCheckComms.Enabled = True
            'Need to have a delay here to let the interface start talking
            frmTimer.TimerCheckInput.Enabled = True
        End If

    End Sub
    '
    Private Sub LoadNewDoc()

        ' Sets up and formats a fresh document, then calls the Save handler straight away, so the
        ' user is asked for a file name immediately. The dialog is pre-filled with "NewDocument".
        frmDocument.Text = "NewDocument"
        DocumentFileName = "NewDocument"
        frmDocument.Show()
        'Formats the document properly
        frmDocument.FormatDocument()
        ' If that save dialog is cancelled, DocumentFileName stays "NewDocument", and the next
        ' line puts that name back as the window title.
        mnuFileSave_Click(mnuFileSave, New System.EventArgs())
        frmDocument.Text = DocumentFileName

    End Sub
    ''' <summary>
    ''' Runs for every way this form can close, including after the Exit menu item, which has
    ''' already called SaveConfig once.
    ''' </summary>
    Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' When the window is minimised, the config is not saved here, so the size and location
        ' written out are never those of a minimised window.
        If Me.WindowState <> FormWindowState.Minimized Then
            'Save the new form size and location***********WAS IN MAIN
            SaveConfig()
        End If

        ' Excel is cleaned up only when exceloutput is True, which matches the condition under
        ' which SetupExcelKMS was called at load.
        If exceloutput = True Then
            Call CleanUpExcel()
        End If

        FormFeedback.Close() 'Make sure feedback form is closed properly.
        frmOnScreenSwitch.Close()

        If XPV6PlusInput = True Then
            CloseXPV6Plus()
        End If

    End Sub

    ''' <summary>
    ''' Each of the three test menu handlers (planned/unplanned, first step, intelligent director)
    ''' sets exactly one of FSQTest, PlannedTest and DirectorTest to True and the other two to
    ''' False. The flags therefore always say which of those tests was opened last.
    ''' </summary>
    Public Sub menuTestPlannedUnplanned_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles menuTestPlannedUnplanned.Click

        FSQTest = False
        PlannedTest = True
        DirectorTest = False
        frmPlannedUnplanned.Show()

    End Sub

    Public Sub mnuBoxTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBoxTest.Click
        frmBoxTest.Show()
    End Sub

    Public Sub mnuJumpingNumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJumpingNumber.Click
        ' JumpTest is set before frmJumpAnalysis is shown. The number menu item uses 3, the single
        ' item uses 1 and the time item uses 2.
        JumpTest = 3
        frmJumpAnalysis.Show()
    End Sub

    Public Sub mnuJumpingSingle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJumpingSingle.Click
        JumpTest = 1
        frmJumpAnalysis.Show()
    End Sub

    Public Sub mnuJumpingTime_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJumpingTime.Click
        JumpTest = 2
        frmJumpAnalysis.Show()
    End Sub

    ''' <summary>
    ''' In these toggle handlers, the menu item's Checked state records whether the window is
    ''' showing. Each click flips both the state and the window together.
    ''' </summary>
    Public Sub mnuLiveSystemStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLiveSystemStatus.Click

        'Makes sure we don't process turning the form on and off twice.
        If mnuLiveSystemStatus.Checked = True Then
            mnuLiveSystemStatus.Checked = False
            FormSystemStatus.Hide()
        Else
            mnuLiveSystemStatus.Checked = True
            FormSystemStatus.Show()
        End If

    End Sub

    Public Sub mnuRunningMultipleGate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRunningMultipleGate.Click
        frmMultiGate.Show()
    End Sub

    Public Sub mnuSimpleVideoAgilityTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSimpleVideoAgilityTest.Click
        FormSimpleVAT.Show()
    End Sub

    ''' <summary>
    ''' Writes a plain-text report to KMSSystemReport.txt in the program data folder and then opens
    ''' it with the shell. OpenMode.Output replaces any earlier report. All writes go through file
    ''' number 1, which is opened here and closed before the file is shown.
    ''' </summary>
    Public Sub mnuSystemReport_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuSystemReport.Click
        'Generate a report of the settings and key system info for operations or troubleshooting

        Dim n As Short
        Dim newstring As String
        Dim i As Short

        FileOpen(1, ProgramDataDirectory & "\KMSSystemReport.txt", OpenMode.Output)

        PrintLine(1, "Kinematic Measurement System - Operational Report")
        PrintLine(1, Format(Today, "Long Date") & " " & Format(TimeOfDay, "hh:mm:ss tt"))
        PrintLine(1, "INTERFACE HARDWARE AND SETTINGS")
        If serialinput = True Then
            PrintLine(1, vbTab & "XPV4 or XPV6 Interface selected" & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "XPV4 or XPV6 Interface selected" & vbTab & "no")
        End If
        If XPV6PlusInput = True Then
            PrintLine(1, vbTab & "XPV6+ Interface selected        " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "XPV6+ Interface selected        " & vbTab & "no")
        End If

        PrintLine(1, vbTab & "COM port number                       " & vbTab & comport)
        PrintLine(1, vbTab & "Baud rate                          " & vbTab & Str(baudrate))
        ' Str puts a leading space before each non-negative number. For example, Major 5, Minor 1
        ' and Revision 0 come out as " 5. 1. 0".
        PrintLine(1, vbTab & "KMS Software Version              " & vbTab & Str(My.Application.Info.Version.Major) & "." & Str(My.Application.Info.Version.Minor) & "." & Str(My.Application.Info.Version.Revision))
        PrintLine(1, vbTab & "KMS Software Build Date               " & vbTab & My.Application.Info.Title)

        If serialinput = True Then
            PrintLine(1, vbTab & "Firmware version                  " & vbTab & XPVersion)
            PrintLine(1, vbTab & "Interface serial number          " & vbTab & XPSerialNum)
        End If
        If XPV6PlusInput = True Then
            PrintLine(1, vbTab & "Firmware version                 " & vbTab & XPVersion)
            PrintLine(1, vbTab & "Interface serial number         " & vbTab & XPSerialNum)
        End If

        PrintLine(1, "GATE SETUP")

        ' A gate count of zero means no gate setup is in memory, so it is read from disk first. If
        ' the count is still zero after that, the loop below runs from 0 to -1 and prints no
        ' gates.
        If numgates = 0 Then
            frmMultiGate.ReadGateSetupFile() 'Make sure this is loaded from disk
        End If

        ' Gates are stored from index 0 to numgates - 1.
        For i = 0 To numgates - 1
            PrintLine(1, vbTab & "Gate Number " & vbTab & gates(i).label & vbTab & Str(gates(i).distance))
        Next i

        PrintLine(1, "FILES AND FOLDERS")

        PrintLine(1, vbTab & "Filename for output document           " & vbTab & DocumentFileName)
        PrintLine(1, vbTab & "Data directory                         " & vbTab & DataDirectory)
        PrintLine(1, vbTab & "Program data directory                 " & vbTab & ProgramDataDirectory)
        PrintLine(1, vbTab & "Media directory                        " & vbTab & ProgramDataDirectory & "\MultiMedia\")
        PrintLine(1, vbTab & "Squad file name                        " & vbTab & SquadFileName)
        PrintLine(1, vbTab & "Gate setup file name                   " & vbTab & GateSetupFile)
        If exceloutput = True Then
            PrintLine(1, vbTab & "Send results to Excel spreadsheet    " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "Send results to Excel spreadsheet    " & vbTab & "no")
        End If
        PrintLine(1, vbTab & "Excel version                          " & vbTab & excelversion)

        PrintLine(1, "GENERAL SETTINGS")

        ' The subject shown is the Athlete array entry at index CurrentAthlete.
        PrintLine(1, vbTab & "Subject name                           " & vbTab & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname)
        PrintLine(1, vbTab & "Subject mass                           " & vbTab & Str(Athlete(CurrentAthlete).Bodymass))
        PrintLine(1, vbTab & "Target time                         " & vbTab & Str(targettime))
        PrintLine(1, vbTab & "Target number                        " & vbTab & Str(targetnumber))
        PrintLine(1, vbTab & "Intelligent Director Delay           " & vbTab & Str(IDDelay))
        PrintLine(1, vbTab & "Box Test duration                      " & vbTab & Str(boxtestduration))
        PrintLine(1, vbTab & "Box Height                            " & vbTab & Str(boxheight))
        If FalseSignalON = True Then
            PrintLine(1, vbTab & "False signal processing              " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "False signal processing              " & vbTab & "no")
        End If

        PrintLine(1, vbTab & "False Signal Delay                    " & vbTab & Str(FalseSignalDelay))
        ' The false-signal mode is tested with separate If statements. A value that matches none
        ' of the five constants prints no mode line at all.
        If FalseSignalMode = AVGONOFF Then
            PrintLine(1, vbTab & "False Signal Mode                  " & vbTab & "Average of ON and OFF")
        End If
        If FalseSignalMode = SECONDON Then
            PrintLine(1, vbTab & "False Signal Mode                  " & vbTab & "Second ON")
        End If
        If FalseSignalMode = LONGESTON Then
            PrintLine(1, vbTab & "False Signal Mode                  " & vbTab & "Longest ON")
        End If
        If FalseSignalMode = FIRSTON Then
            PrintLine(1, vbTab & "False Signal Mode                  " & vbTab & "First ON")
        End If
        If FalseSignalMode = SKIPFALSE Then
            PrintLine(1, vbTab & "False Signal Mode                  " & vbTab & "Skip false")
        End If
        ' Only METRIC counts as metric. Every other value is reported as imperial.
        If UNITS = METRIC Then
            PrintLine(1, vbTab & "Units of Measurement                  " & vbTab & "Metric")
        Else
            PrintLine(1, vbTab & "Units of Measurement                  " & vbTab & "Imperial")
        End If

        ' GateSound and PlayTestEndSound are compared against BooleanVariable.True, not a Boolean.
        ' Any other stored value is reported as "no".
        If GateSound = BooleanVariable.True Then
            PrintLine(1, vbTab & "Play sound on switch change          " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "Play sound on switch change          " & vbTab & "no")
        End If
        If PlayTestEndSound = BooleanVariable.True Then
            PrintLine(1, vbTab & "Play sound at end of test             " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "Play sound at end of test             " & vbTab & "no")
        End If

        If FSQforeward = True Then
            PrintLine(1, vbTab & "FSQ foreward                          " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "FSQ foreward                          " & vbTab & "no")
        End If
        If FSQbackward = True Then
            PrintLine(1, vbTab & "FSQ backward                         " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "FSQ backward                        " & vbTab & "no")
        End If

        If FSQleft = True Then
            PrintLine(1, vbTab & "FSQ left                               " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "FSQ left                               " & vbTab & "no")
        End If
        If FSQright = True Then
            PrintLine(1, vbTab & "FSQ right                             " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "FSQ right                             " & vbTab & "no")
        End If
        PrintLine(1, vbTab & "Intelligent Director Delay          " & vbTab & Str(IDDelay))

        If IDforeward = True Then
            PrintLine(1, vbTab & "ID foreward                            " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "ID foreward                            " & vbTab & "no")
        End If
        If IDbackward = True Then
            PrintLine(1, vbTab & "ID backward                           " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "ID backward                           " & vbTab & "no")
        End If

        If IDleft = True Then
            PrintLine(1, vbTab & "ID left                              " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "ID left                              " & vbTab & "no")
        End If

        If IDright = True Then
            PrintLine(1, vbTab & "ID right                              " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "ID right                              " & vbTab & "no")
        End If

        If firsttime = True Then
            PrintLine(1, vbTab & "Display the opening window         " & vbTab & "yes")
        Else
            PrintLine(1, vbTab & "Display the opening window         " & vbTab & "no")
        End If

        PrintLine(1, "WINDOWS ENVIRONMENT")

        ' Environ(n) returns the nth environment entry as "NAME=value", counting from 1, and
        ' returns an empty string past the last entry. The empty string is printed before the loop
        ' stops. For example, with 30 variables, n runs from 1 to 31 and the last line written is
        ' a lone tab.
        n = 1
        Do
            newstring = Environ(n)

            PrintLine(1, vbTab & newstring)
            n = n + 1

        Loop Until newstring = ""

        ' The file is closed before the shell opens it, so the editor gets the complete report.
        FileClose(1)

        'automatically open the report in a text editor
        Call ShellEx(KMSDeclares.ProgramDataDirectory & "\KMSSystemReport.txt", Functions.EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)

    End Sub
    Public Sub mnuTestBalance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTestBalance.Click
        frmBalance.Show()
    End Sub

    Public Sub mnuTestFirstStep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTestFirstStep.Click

        ' Marks this as a first step test, so FSQTest is the only one of the three test flags left
        ' True.
        FSQTest = True
        PlannedTest = False
        DirectorTest = False

        frmFirstStep.Show()

    End Sub
    Public Sub mnuTestIntelligentDirector_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTestIntelligentDirector.Click

        FSQTest = False
        PlannedTest = False
        ' Marks this as an intelligent director test, so DirectorTest is the only one of the three
        ' test flags left True.
        DirectorTest = True

        frmDirector.Show()

    End Sub


    Public Sub mnuDoubleVideoAgilityTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDoubleVideoAgilityTest.Click
        FormDoubleVAT.Show()
    End Sub


    Public Sub mnuTestsContact_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTestsContact.Click
        frmContact.Show()
    End Sub

    Public Sub mnuTestsFastFeet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTestsFastFeet.Click
        frmFastFeet.Show()
    End Sub

    Public Sub mnuTestsGait_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTestsGait.Click
        frmGaitAnalysis.Show()
    End Sub

    Public Sub mnuTestsRunningSprintTrainer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTestsRunningSprintTrainer.Click
        frmSprintTrainer.Show()
    End Sub

    Public Sub mnuTimer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTimer.Click

        'Makes sure we don't process turning the form on and off twice.
        If mnuTimer.Checked = False Then
            ' The timer window is shown or hidden through Visible rather than closed, so its form
            ' instance stays alive while hidden.
            frmTimer.Visible = True
            mnuTimer.Checked = True
        Else
            'Just toggle checked status of the Timer
            frmTimer.Visible = False
            mnuTimer.Checked = False
        End If


    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        Call frmAbout.Show()
    End Sub

    Public Sub mnuToolsXPSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsXPSetup.Click
        frmSerialSetup.Show()
    End Sub

    Public Sub mnuViewOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewOptions.Click
        frmOptions.Show()
    End Sub

    Public Sub mnuViewProcessor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewProcessor.Click

        'Makes sure we don't process turning the form on and off twice.
        If mnuViewProcessor.Checked = False Then
            frmProcessorEngine.Visible = True
            mnuViewProcessor.Checked = True
        Else
            frmProcessorEngine.Visible = False
            mnuViewProcessor.Checked = False
        End If

    End Sub

    Public Sub mnuViewScreenSwitch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewScreenSwitch.Click
        'Makes sure we don't process turning the form on and off twice.

        If mnuViewScreenSwitch.Checked = False Then
            ' DemoSwitch follows the on-screen switch's visibility. It is True exactly while that
            ' window is shown through this menu item.
            frmOnScreenSwitch.Visible = True
            mnuViewScreenSwitch.Checked = True
            DemoSwitch = True
        Else
            'End demo mode
            frmOnScreenSwitch.Visible = False
            mnuViewScreenSwitch.Checked = False
            DemoSwitch = False
        End If


    End Sub

    Public Sub mnuViewStatusBar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewStatusBar.Click
        If mnuViewStatusBar.Checked = True Then
            mnuViewStatusBar.Checked = False
        Else
            mnuViewStatusBar.Checked = True
        End If
        ' Visibility is copied from Checked after the flip, so the status bar and the menu tick
        ' always match.
        StatusStripKMSMain.Visible = mnuViewStatusBar.Checked
    End Sub

    Public Sub mnuSquad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSquad.Click

        If mnuSquad.Checked = True Then
            ' Hiding the squad window through Visible keeps its instance alive, so showing it
            ' again does not need a new window.
            FormSquad.Visible = False
            mnuSquad.Checked = False
        Else
            FormSquad.Visible = True
            mnuSquad.Checked = True
        End If


    End Sub


    Public Sub mnuViewSwitchStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewSwitchStatus.Click

        'Makes sure we don't process turning the form on and off twice.

        If mnuViewSwitchStatus.Checked = False Then
            frmSwitchStatus.Visible = True
            mnuViewSwitchStatus.Checked = True
        Else
            frmSwitchStatus.Visible = False
            mnuViewSwitchStatus.Checked = False
        End If
    End Sub


    Public Sub mnuHelpContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call ShellEx("http://www.vendor.example/wirelessmat/", Functions.EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
    End Sub


    Public Sub mnuHelpGettingStarted_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpGettingStarted.Click
        Call ShellEx("http://www.vendor.example/products/kinematic-measurement-system/getstartedbluetoothmat/", Functions.EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
    End Sub
    Public Sub mnuHelpWebSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpWebSupport.Click
        Call ShellEx("http://www.vendor.example", Functions.EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
    End Sub


    Public Sub mnuWindowArrangeIcons_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWindowArrangeIcons.Click
        ' Each Window menu handler passes its matching MdiLayout value to LayoutMdi, which
        ' arranges the child windows of this MDI parent.
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.ArrangeIcons)
    End Sub

    Public Sub mnuWindowCascade_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWindowCascade.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
    End Sub

    Public Sub mnuWindowTileHorizontal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWindowTileHorizontal.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileHorizontal)
    End Sub

    Public Sub mnuWindowTileVertical_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWindowTileVertical.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileVertical)
    End Sub

    Private Sub mnuViewRefresh_Click()
        MsgBox("Refresh Code goes here!")
    End Sub

    Public Sub mnuEditCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditCopy.Click
        ' The edit commands always act on frmDocument's RichTextBox, whichever child window is
        ' active.
        frmDocument.RichTextBox.Copy()
    End Sub
    Public Sub mnuEditCut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditCut.Click
        frmDocument.RichTextBox.Cut()
    End Sub
    Public Sub mnuEditPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditPaste.Click
        frmDocument.RichTextBox.Paste()
    End Sub
    Public Sub mnuEditSelectAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditSelectAll.Click
        frmDocument.RichTextBox.SelectAll()
    End Sub

    Private Sub mnuEditPasteSpecial_Click()
        MsgBox("Paste Special Code goes here!")
    End Sub
    Public Sub mnuEditUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditUndo.Click
        MsgBox("Undo Code goes here!")
    End Sub
    ''' <summary>
    ''' Cancelling the dialog leaves the current document as it is. Otherwise the current document
    ''' is closed before the chosen file is loaded.
    ''' </summary>
    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        Dim file As String
        With OpenFileDialog
            .FileName = ""
            .Filter = "RTF Files (*.rtf)|*.rtf|All Files (*.*)|*.*"
            .Title = "Open File"
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            file = .FileName
        End With
        ' With the default form instance, the next use of frmDocument after this Close gets a new
        ' window.
        frmDocument.Close()
        On Error GoTo DiaErr1
        ' Setup the document.
        frmDocument.Text = file
        frmDocument.Show()
        ' Load file contents
        frmDocument.RichTextBox.LoadFile(file, System.Windows.Forms.RichTextBoxStreamType.RichText)
        frmDocument.Text = file
        'Cursor to end of file
        frmDocument.RichTextBox.SelectionStart = Len(frmDocument.RichTextBox.Text)
        ' DocumentFileName is set only after LoadFile succeeds. On an error the code jumps to
        ' DiaErr1, and the previous name is kept.
        frmDocument.SavedChanges = True
        DocumentFileName = file
        Exit Sub
DiaErr1:
        ' On a load error, the half-set-up document window is hidden and the method exits without
        ' changing DocumentFileName.
        frmDocument.Hide()
        MsgBox("Error opening RTF Document File")
        Exit Sub
    End Sub
    Public Sub mnuFileClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileClose.Click
        frmDocument.Close()
    End Sub
    ''' <summary>
    ''' The save dialog is pre-filled with the current DocumentFileName. A new document therefore
    ''' offers "NewDocument", and a loaded one offers its own path.
    ''' </summary>
    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        Dim file As String

        With SaveFileDialog
            .Filter = "RTF Files (*.rtf)|*.rtf|All Files (*.*)|*.*"
            .FileName = DocumentFileName 'assigns filename to the save file dialog
            .Title = "Save File"
            If .ShowDialog() <> DialogResult.OK Then Exit Sub

            If Len(.FileName) = 0 Then
                'No file selected in the browser dialog so exit
                Exit Sub
            End If

            file = .FileName

            'Add the extension if it is not present
            If InStr(1, Microsoft.VisualBasic.Right(file, 4), ".rtf", CompareMethod.Text) = 0 Then
                file = file & ".rtf"
            End If

            frmDocument.RichTextBox.SaveFile(file, System.Windows.Forms.RichTextBoxStreamType.RichText)
            frmDocument.Text = file
            ' After saving, the window title, the saved flag and DocumentFileName all point to the
            ' file just written. Later saves and the next start-up then use that path.
            frmDocument.SavedChanges = True
            DocumentFileName = file
        End With

    End Sub
    ''' <summary>
    ''' FileName is cleared before the dialog is shown, and the return value of ShowDialog is not
    ''' checked. A cancelled dialog is therefore detected only by the file name still being empty.
    ''' </summary>
    Public Sub mnuFileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Click
        Dim file As String

        With SaveFileDialog
            .FileName = ""
            .Filter = "RTF Files (*.rtf)|*.rtf|All Files (*.*)|*.*"
            ' The dialog starts in the application's own folder, whatever folder the current
            ' document is in.
            .InitialDirectory = My.Application.Info.DirectoryPath & "\"
            .Title = "Save file as"
            .ShowDialog()

            If Len(.FileName) = 0 Then
                'No file selected in the browser dialog so exit
                Exit Sub
            End If

            file = .FileName

        End With

        'Add the extension if it is not present
        If InStr(1, Microsoft.VisualBasic.Right(file, 4), ".rtf", CompareMethod.Text) = 0 Then
            file = file & ".rtf"
        End If

        frmDocument.RichTextBox.SaveFile(file, System.Windows.Forms.RichTextBoxStreamType.RichText)
        frmDocument.Text = file
        frmDocument.SavedChanges = True
        DocumentFileName = file

    End Sub
    Public Sub mnuFileSaveAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAll.Click
        MsgBox("Save All Code goes here!")
    End Sub
    Public Sub mnuFileProperties_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileProperties.Click
        MsgBox("Properties Code goes here!")
    End Sub
    Private Sub mnuFilePageSetup_Click()
        PrintDialog.ShowDialog()
    End Sub
    Public Sub mnuFilePrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrintPreview.Click
        MsgBox("Print Preview Code goes here!")
    End Sub
    Public Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        MsgBox("Print Code goes here!")
    End Sub
    Public Sub mnuFileSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSend.Click
        MsgBox("Send Code goes here!")
    End Sub
    Private Sub mnuFileMRU_Click(ByRef Index As Short)

        MsgBox("MRU Code goes here!")
    End Sub
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click

        ' The config is saved and the timer, squad and video windows are closed before Me.Close.
        ' Me.Close then raises FormClosed, which saves the config again unless the window is
        ' minimised.
        SaveConfig()
        frmTimer.Close()
        FormSquad.Close()
        FormVideo.Close()

        Me.Close()

    End Sub

    Public Sub mnuFileNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Click
        ' Closes the current document and then calls LoadNewDoc, which formats a fresh document
        ' and asks straight away for a file name to save it under.
        frmDocument.Close()
        LoadNewDoc()
    End Sub

    ''' <summary>
    ''' Decides which interface menu items are available from the input flags that the configuration
    ''' loaded. It is called once during load, after the Excel setup.
    ''' </summary>
    Public Sub SetupMenuOptions()
        'Set up the current menu options from the program defaults
        If serialinput = True Then
            mnuToolsXPSetup.Enabled = True
        Else
            mnuToolsXPSetup.Enabled = False
        End If

        ' This second test overrides the first. The XP setup item ends up enabled when either
        ' serialinput or XPV6PlusInput is True; for example, serial False with XPV6+ True still
        ' enables it.
        If XPV6PlusInput = True Then
            mnuToolsXPSetup.Enabled = True
        Else
            mnuToolsXPSetup.Enabled = serialinput

        End If

        ' The Bluetooth menu item is enabled only when Bluetooth input is selected.
        If BlueToothInput = True Then
            BluetoothInterfaceToolStripMenuItem.Enabled = True
        Else
            BluetoothInterfaceToolStripMenuItem.Enabled = False
        End If

    End Sub

    Private Sub TimerCheckComms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCheckComms.Tick
        ' This timer is started at load only when an input interface is selected, and each tick
        ' does work only for Bluetooth input.
        If BlueToothInput = True Then
            CheckBluetooth()
        End If
    End Sub

    Private Sub DashboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DashboardToolStripMenuItem.Click
        'Show the dashboard window
        If DashboardToolStripMenuItem.Checked = True Then
            FormDashboard.Show()
        End If
    End Sub
End Class
