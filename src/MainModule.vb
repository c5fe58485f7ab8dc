' Shared routines behind the timing screens: settings storage, switch and clock reads from the
' timing interface, false-signal filtering of switch edges, jump calculations and status logging.
' FindProgramFolder sets ProgramDataDirectory and ConfigFile, which ReadConfig and SaveConfig then
' use to move every setting global to and from the INI file, while UsingRegistry and
' ReadConfigFromRegistry read the same globals from the registry. InitialiseCounters clears the
' raw edge arrays tmON and tmOFF and the working arrays timeON and timeOFF, and zeroes the
' interface. ProcessFalseSignals then copies the raw edges into the working arrays and merges ONs
' that are too close together, using ShiftTimes. Which of serialinput, XPV6PlusInput and
' BlueToothInput is set decides where SwitchStatus, GetTimeMS and ZeroXPCounters read or write.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports AxWMPLib
Module MainModule
	''' <summary>
	''' Reduces the switch state of the selected input to a Boolean.
	''' </summary>
	Public Function SwitchStatus() As Boolean
		Dim switchbit As Short

		If serialinput Or XPV6PlusInput Then
			' Serial and XPV6Plus inputs report the switch in bit 0 of switchbyte, active low: a
			' clear bit reads as True. Example: switchbyte 6 has bit 0 clear, so switchbit becomes
			' 1 and the result is True.
			switchbit = (switchbyte And 1)
			If switchbit = 1 Then
				switchbit = 0
			Else
				switchbit = 1
			End If
		End If

		' Checked after the wired inputs, so with Bluetooth also selected currentswitch wins. With
		' no input selected, switchbit stays 0 and the result is False.
		If BlueToothInput Then
			switchbit = CShort(currentswitch)
		End If

		If switchbit = 0 Then
			SwitchStatus = False
		Else
			SwitchStatus = True
		End If

	End Function

	Public Function FormatTime(ByRef msecs As Integer) As String
		Dim seconds As Integer
		seconds = msecs \ 1000
		' Example: 125340 ms gives " 2 :  5 : 34". Str puts a leading space on positive numbers,
		' and minutes are not wrapped into hours. Hundredths are cut, not rounded: 999 ms gives 99.
		FormatTime = Str(VB.Int(seconds / 60)) & " : " & Str(seconds Mod 60) & " : " & Format$((msecs Mod 1000) \ 10, "00")
	End Function
    Public Function FormatToSecs(ByRef msecs As Integer) As String
        ' Example: 1234 ms gives "1.234" and 50 ms gives "0.050"; the "#0" keeps one digit before
        ' the point.
        FormatToSecs = Format$((msecs) / 1000, "#0.000")
    End Function
    ''' <summary>
    ''' Writes each setting global under the same section and key that ReadConfig reads, so a key
    ''' renamed here must be renamed there too. Numbers go through Str, which puts a leading space
    ''' on positives; Val skips that space on reading. Booleans use TextFromTrueFalse, the
    ''' counterpart of the TrueFalseFromText used on reading. ConfigFile must already have been set
    ''' by FindProgramFolder. Each AddToINI result is overwritten by the next call and never
    ''' checked.
    ''' </summary>
    Public Sub SaveConfig()
        Dim result As Boolean
        result = ReadWriteConfig.AddToINI("Interface", "COMPORT", comport, ConfigFile)
        result = ReadWriteConfig.AddToINI("Interface", "BaudRate", Str(baudrate), ConfigFile)

        result = ReadWriteConfig.AddToINI("Interface", "serialinput", ReadWriteConfig.TextFromTrueFalse(serialinput), ConfigFile)
        result = ReadWriteConfig.AddToINI("Interface", "XPV6PlusInput", ReadWriteConfig.TextFromTrueFalse(XPV6PlusInput), ConfigFile)
        result = ReadWriteConfig.AddToINI("Interface", "BlueToothInput", ReadWriteConfig.TextFromTrueFalse(BlueToothInput), ConfigFile)

        result = ReadWriteConfig.AddToINI("Targets", "targettime", Str(targettime), ConfigFile)
        result = ReadWriteConfig.AddToINI("Targets", "targetnumber", Str(targetnumber), ConfigFile)
        result = ReadWriteConfig.AddToINI("Targets", "boxtestduration", Str(boxtestduration), ConfigFile)

        result = ReadWriteConfig.AddToINI("Directions", "FSQforeward", ReadWriteConfig.TextFromTrueFalse(FSQforeward), ConfigFile)
        result = ReadWriteConfig.AddToINI("Directions", "FSQbackward", ReadWriteConfig.TextFromTrueFalse(FSQbackward), ConfigFile)
        result = ReadWriteConfig.AddToINI("Directions", "FSQleft", ReadWriteConfig.TextFromTrueFalse(FSQleft), ConfigFile)
        result = ReadWriteConfig.AddToINI("Directions", "FSQright", ReadWriteConfig.TextFromTrueFalse(FSQright), ConfigFile)

        result = ReadWriteConfig.AddToINI("Directions", "IDforeward", ReadWriteConfig.TextFromTrueFalse(IDforeward), ConfigFile)
        result = ReadWriteConfig.AddToINI("Directions", "IDbackward", ReadWriteConfig.TextFromTrueFalse(IDbackward), ConfigFile)
        result = ReadWriteConfig.AddToINI("Directions", "IDleft", ReadWriteConfig.TextFromTrueFalse(IDleft), ConfigFile)
        result = ReadWriteConfig.AddToINI("Directions", "IDright", ReadWriteConfig.TextFromTrueFalse(IDright), ConfigFile)

        result = ReadWriteConfig.AddToINI("Miscellaneous", "GateSound", Str(GateSound), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "PlayTestEndSound", Str(PlayTestEndSound), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "UNITS", Str(UNITS), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "FalseSignalON", ReadWriteConfig.TextFromTrueFalse(FalseSignalON), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "exceloutput", ReadWriteConfig.TextFromTrueFalse(exceloutput), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "firsttime", ReadWriteConfig.TextFromTrueFalse(firsttime), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "IDDelay", Str(IDDelay), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "boxheight", Str(boxheight), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "FalseSignalMode", Str(FalseSignalMode), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "FalseSignalDelay", Str(FalseSignalDelay), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "DocumentFileName", DocumentFileName, ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "SquadFileName", SquadFileName, ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "GateSetupFile", GateSetupFile, ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "KMSStatusFileName", KMSStatusFileName, ConfigFile)
        ' The key is MediaFolder while the global is mediafolder; ReadConfig reads the same key.
        result = ReadWriteConfig.AddToINI("Miscellaneous", "MediaFolder", mediafolder, ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "FirstTimeVistaCompatibleRun", ReadWriteConfig.TextFromTrueFalse(FirstTimeVistaCompatibleRun), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "ShowSystemStatus", ReadWriteConfig.TextFromTrueFalse(ShowSystemStatus), ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "oversoundfile", oversoundfile, ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "undersoundfile", undersoundfile, ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "endoftestsoundfile", endoftestsoundfile, ConfigFile)
        result = ReadWriteConfig.AddToINI("Miscellaneous", "gatesoundfile", gatesoundfile, ConfigFile)

    End Sub
    ''' <summary>
    ''' Reads every setting back from ConfigFile, using the third argument when a key is absent. Val
    ''' turns text that is not numeric into 0, so a damaged number entry gives 0 rather than the
    ''' default. The sound-file defaults are built from ProgramDataDirectory, so FindProgramFolder
    ''' has to have set both it and ConfigFile first.
    ''' </summary>
    Public Sub ReadConfig()

        comport = ReadWriteConfig.GetFromINI("Interface", "COMPORT", "COM1", ConfigFile)
        baudrate = Int(ReadWriteConfig.GetFromINI("Interface", "BaudRate", "115200", ConfigFile))
        serialinput = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Interface", "serialinput", "false", ConfigFile))
        XPV6PlusInput = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Interface", "XPV6PlusInput", "false", ConfigFile))
        BlueToothInput = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Interface", "BlueToothInput", "false", ConfigFile))

        targettime = CSng(Val(ReadWriteConfig.GetFromINI("Targets", "targettime", "10", ConfigFile)))
        targetnumber = CShort(Val(ReadWriteConfig.GetFromINI("Targets", "targetnumber", "6", ConfigFile)))
        boxtestduration = CSng(Val(ReadWriteConfig.GetFromINI("Targets", "boxtestduration", "90", ConfigFile)))

        FSQforeward = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Directions", "FSQforeward", "false", ConfigFile))
        FSQbackward = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Directions", "FSQbackward", "false", ConfigFile))
        ' Left and right default to true while forward and backward default to false, in both the
        ' FSQ and the ID groups.
        FSQleft = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Directions", "FSQleft", "true", ConfigFile))
        FSQright = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Directions", "FSQright", "true", ConfigFile))

        IDforeward = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Directions", "IDforeward", "false", ConfigFile))
        IDbackward = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Directions", "IDbackward", "false", ConfigFile))
        IDleft = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Directions", "IDleft", "true", ConfigFile))
        IDright = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Directions", "IDright", "true", ConfigFile))

        GateSound = CShort(Val(ReadWriteConfig.GetFromINI("Miscellaneous", "GateSound", "1", ConfigFile)))
        PlayTestEndSound = CShort(Val(ReadWriteConfig.GetFromINI("Miscellaneous", "PlayTestEndSound", "1", ConfigFile)))

        UNITS = CShort(Val(ReadWriteConfig.GetFromINI("Miscellaneous", "UNITS", "1", ConfigFile)))
        ' Only METRIC gives kg; the default of 1 and any other value give pounds.
        If UNITS = METRIC Then
            massunit = "kg"
        Else
            massunit = "lbs"
        End If

        FalseSignalON = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Miscellaneous", "FalseSignalON", "false", ConfigFile))
        exceloutput = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Miscellaneous", "exceloutput", "false", ConfigFile))
        firsttime = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Miscellaneous", "firsttime", "true", ConfigFile))
        IDDelay = CInt(Val(ReadWriteConfig.GetFromINI("Miscellaneous", "IDDelay", "0", ConfigFile)))

        boxheight = CSng(Val(ReadWriteConfig.GetFromINI("Miscellaneous", "boxheight", "0.40", ConfigFile)))
        FalseSignalMode = CShort(Val(ReadWriteConfig.GetFromINI("Miscellaneous", "FalseSignalMode", "1", ConfigFile)))
        FalseSignalDelay = CSng(Val(ReadWriteConfig.GetFromINI("Miscellaneous", "FalseSignalDelay", "1000", ConfigFile)))

        DocumentFileName = ReadWriteConfig.GetFromINI("Miscellaneous", "DocumentFileName", "New Document", ConfigFile)
        SquadFileName = ReadWriteConfig.GetFromINI("Miscellaneous", "SquadFileName", "Squad.xls", ConfigFile)
        GateSetupFile = ReadWriteConfig.GetFromINI("Miscellaneous", "GateSetupFile", "GateSetup.xls", ConfigFile)
        KMSStatusFileName = ReadWriteConfig.GetFromINI("Miscellaneous", "KMSStatusFileName", "KMSStatus.txt", ConfigFile)
        ' When the key is missing, the media folder defaults to a fixed path under Public
        ' Documents rather than to ProgramDataDirectory.
        mediafolder = ReadWriteConfig.GetFromINI("Miscellaneous", "MediaFolder", "C:\Users\Public\Documents\Kinematic Measurement System\MultiMedia", ConfigFile)

        FirstTimeVistaCompatibleRun = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Miscellaneous", "FirstTimeVistaCompatibleRun", "true", ConfigFile))
        ShowSystemStatus = ReadWriteConfig.TrueFalseFromText(ReadWriteConfig.GetFromINI("Miscellaneous", "ShowSystemStatus", "true", ConfigFile))

        oversoundfile = ReadWriteConfig.GetFromINI("Miscellaneous", "oversoundfile", ProgramDataDirectory & "\over.wav", ConfigFile)
        undersoundfile = ReadWriteConfig.GetFromINI("Miscellaneous", "undersoundfile", ProgramDataDirectory & "\under.wav", ConfigFile)
        endoftestsoundfile = ReadWriteConfig.GetFromINI("Miscellaneous", "endoftestsoundfile", ProgramDataDirectory & "\chimes.wav", ConfigFile)
        gatesoundfile = ReadWriteConfig.GetFromINI("Miscellaneous", "gatesoundfile", ProgramDataDirectory & "\over.wav", ConfigFile)

    End Sub
    ''' <summary>
    ''' Tells whether the registry holds saved settings. With empty defaults, Val gives 0 for a
    ''' missing key, so the result is False only when both target values are 0 or absent. Both
    ''' globals keep what was read, 0 when absent, until ReadConfig or ReadConfigFromRegistry sets
    ''' them again.
    ''' </summary>
    Public Function UsingRegistry() As Boolean
        targettime = CSng(Val(GetSetting("KinematicMeasurementSystem", "Settings", "targettime", "")))
        targetnumber = CShort(Val(GetSetting("KinematicMeasurementSystem", "Settings", "targetnumber", "")))
        If targettime = 0 And targetnumber = 0 Then UsingRegistry = False Else UsingRegistry = True
    End Function
	''' <summary>
	''' Loads the registry copy of the settings into the same globals that ReadConfig fills. A
	''' boolean is True only for the exact text "True"; "true" or any other text gives False. The
	''' forward and backward flags default to True here, unlike in ReadConfig. treadlength is read
	''' here and by neither ReadConfig nor SaveConfig.
	''' </summary>
	Public Sub ReadConfigFromRegistry()
        Dim sname As String

        targettime = CSng(Val(GetSetting("KinematicMeasurementSystem", "Settings", "targettime", "10")))
        targetnumber = CShort(Val(GetSetting("KinematicMeasurementSystem", "Settings", "targetnumber", "6")))
        GateSound = CShort(Val(GetSetting("KinematicMeasurementSystem", "Settings", "GateSound", "1")))
        PlayTestEndSound = CShort(Val(GetSetting("KinematicMeasurementSystem", "Settings", "PlayTestEndSound", "1")))
        UNITS = CShort(Val(GetSetting("KinematicMeasurementSystem", "Settings", "UNITS", "1")))

        If UNITS = METRIC Then
            massunit = "kg"
        Else
            massunit = "lbs"
        End If

        sname = GetSetting("KinematicMeasurementSystem", "Settings", "FalseSignalON", "False")
        If sname = "True" Then FalseSignalON = True Else FalseSignalON = False

        sname = GetSetting("KinematicMeasurementSystem", "Settings", "FSQforeward", "True")
        If sname = "True" Then FSQforeward = True Else FSQforeward = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "FSQbackward", "True")
        If sname = "True" Then FSQbackward = True Else FSQbackward = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "FSQleft", "True")
        If sname = "True" Then FSQleft = True Else FSQleft = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "FSQright", "True")
        If sname = "True" Then FSQright = True Else FSQright = False

        sname = GetSetting("KinematicMeasurementSystem", "Settings", "IDforeward", "True")
        If sname = "True" Then IDforeward = True Else IDforeward = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "IDbackward", "True")
        If sname = "True" Then IDbackward = True Else IDbackward = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "IDleft", "True")
        If sname = "True" Then IDleft = True Else IDleft = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "IDright", "True")
        If sname = "True" Then IDright = True Else IDright = False

        IDDelay = CInt(Val(GetSetting("KinematicMeasurementSystem", "Settings", "IDDelay", "0")))

        sname = GetSetting("KinematicMeasurementSystem", "Settings", "serialinput", "False")
        If sname = "True" Then serialinput = True Else serialinput = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "XPV6PlusInput", "False")
        If sname = "True" Then XPV6PlusInput = True Else XPV6PlusInput = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "BluetoothInput", "False")
        If sname = "True" Then BlueToothInput = True Else BlueToothInput = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "exceloutput", "False")
        If sname = "True" Then exceloutput = True Else exceloutput = False
        sname = GetSetting("KinematicMeasurementSystem", "Settings", "firsttime", "True")
        If sname = "True" Then firsttime = True Else firsttime = False

        boxtestduration = CSng(Val(GetSetting("KinematicMeasurementSystem", "Settings", "boxtestduration", "90")))
        boxheight = CSng(Val(GetSetting("KinematicMeasurementSystem", "Settings", "boxheight", "0.40")))
        FalseSignalMode = CShort(Val(GetSetting("KinematicMeasurementSystem", "Settings", "FalseSignalMode", "1")))
        FalseSignalDelay = CSng(Val(GetSetting("KinematicMeasurementSystem", "Settings", "FalseSignalDelay", "1000")))
		DocumentFileName = GetSetting("KinematicMeasurementSystem", "Settings", "DocumentFileName", "New Document")

        comport = GetSetting("KinematicMeasurementSystem", "Settings", "COMPORT", "COM1")
        baudrate = CInt(Val(GetSetting("KinematicMeasurementSystem", "Settings", "BaudRate", "115200")))
        treadlength = CSng(Val(GetSetting("KinematicMeasurementSystem", "Settings", "treadlength", "3.0")))

    End Sub

    ''' <summary>
    ''' Looks for KMSConfig.ini first under the PUBLIC folder, then under ALLUSERSPROFILE; Dir
    ''' returns an empty string when the file is absent. ConfigFile is set only on success. On
    ''' failure, ProgramDataDirectory is left pointing at the second folder and the user is told
    ''' before False is returned.
    ''' </summary>
    Public Function FindProgramFolder() As Boolean
        Dim found As Boolean
		ProgramDataDirectory = Environ("PUBLIC") & "\Documents\Kinematic Measurement System"
        If Dir(ProgramDataDirectory & "\KMSConfig.ini") = "" Then
            ProgramDataDirectory = Environ("ALLUSERSPROFILE") & "\Documents\Kinematic Measurement System"
        End If
        If Dir(ProgramDataDirectory & "\KMSConfig.ini") = "" Then
            MsgBox(ProgramDataDirectory & "\KMSConfig.ini not found")
            found = False
        Else
            found = True
            ConfigFile = ProgramDataDirectory & "\KMSConfig.ini"
        End If
        Return found
    End Function

    ''' <summary>
    ''' Adds one status line to the status form when ShowSystemStatus is set, then appends it to the
    ''' status file. File number 3 is opened and closed on each call, so the file is not held open
    ''' between lines. If the append fails, the user is asked for a file. A chosen file becomes the
    ''' new KMSStatusFileName and its folder the new ProgramDataDirectory, which every later use of
    ''' that global then sees.
    ''' </summary>
    Public Sub ReportStatus(ByRef status As String)

        If ShowSystemStatus Then
            FormSystemStatus.TextStatus.Text = FormSystemStatus.TextStatus.Text & status & vbCrLf
        End If

        Try
            ' A status file name with no backslash that is not a full path is treated as a bare
            ' name. It is rebuilt under ProgramDataDirectory and stored back, so later calls use
            ' the full path.
            If InStr(KMSStatusFileName, "\") = 0 And Not IO.Path.IsPathRooted(KMSStatusFileName) Then
                ' Whatever bare name was stored, the file written is KMSStatus.txt.
                FileOpen(3, ProgramDataDirectory & "\KMSStatus.txt", OpenMode.Append)
                KMSStatusFileName = ProgramDataDirectory & "\KMSStatus.txt"
            Else
                FileOpen(3, KMSStatusFileName, OpenMode.Append)
            End If
            PrintLine(3, status)
            FileClose(3)
        Catch e As Exception
            MsgBox("Cannot load KMSStatus.txt. Please try to locate manually" & vbCrLf & e.Message)
            Dim fileName As String
            fileName = Nothing
            Dim openFileDialog1 As New OpenFileDialog()
            openFileDialog1.InitialDirectory = ProgramDataDirectory
            openFileDialog1.Filter = "txt files (*.txt)|*.txt"
            openFileDialog1.FilterIndex = 2
            openFileDialog1.RestoreDirectory = True

            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                Try
                    fileName = openFileDialog1.FileName()
                    If fileName IsNot Nothing Then
                        ' Later status lines go to the chosen file too.
                        KMSStatusFileName = fileName
                        FileOpen(3, KMSStatusFileName, OpenMode.Append)
                        PrintLine(3, status)
                        FileClose(3)
						' Done after the write, so a failed write leaves ProgramDataDirectory
						' unchanged even though KMSStatusFileName already points at the new file.
						ProgramDataDirectory = IO.Path.GetDirectoryName(fileName)
					End If
                Catch Ex As Exception
                    MessageBox.Show("Still cannot KMSStatus file. Error: " & Ex.Message)
                End Try
            End If
        End Try

    End Sub
    ''' <summary>
    ''' 1.22625 is 9.81 / 8, so this is g·t²/8 for a flight time t in seconds, in metres. Example:
    ''' flight 0.5 gives 0.3066 m, or 12.07 inches after the ×100/2.54 step. The return type is not
    ''' declared, so the Single result comes back as Object.
    ''' </summary>
    Public Function FlightToHeight(ByRef flight As Single)
        If UNITS = METRIC Then
            FlightToHeight = 1.22625 * flight * flight 'meters
        Else
            FlightToHeight = 1.22625 * flight * flight * 100 / 2.54 'inches
        End If
    End Function
    ''' <summary>
    ''' Takes jumpheight in the units FlightToHeight gives and works in metres. With contact 0 it
    ''' uses height and body mass only: j = 0.3 and mass 70 give 21.2·30 + 23·70 − 1393 = 853.
    ''' Otherwise it divides mass·9.81·j by half the contact time: 70·9.81·0.3 / (0.2/2) = 2060.1.
    ''' It reads Athlete(CurrentAthlete), so a current athlete has to be set.
    ''' </summary>
    Public Function JumpPower(ByRef jumpheight As Single, ByRef contact As Single)
        Dim j As Single
        ' Every value but METRIC converts from inches, as FlightToHeight gives them.
        If UNITS <> METRIC Then
            j = jumpheight * 2.54 / 100 'metres
        Else
            j = jumpheight
        End If
        If contact = 0 Then
            ' Lewis formula
            JumpPower = 21.2 * j * 100 + 23 * Athlete(CurrentAthlete).Bodymass - 1393
        Else
            'P = Work + Thrust 

            JumpPower = Athlete(CurrentAthlete).Bodymass * 9.81 * j / (contact / 2)

        End If

    End Function
	Public Sub TestEndSound()

        ' Background mode, so the call returns at once while the sound plays.
        My.Computer.Audio.Play(endoftestsoundfile, AudioPlayMode.Background)
		
	End Sub
	''' <summary>
	''' Cleans the raw ON and OFF edge times in tmON and tmOFF (counts ctON and ctOFF) into the
	''' working arrays timeON and timeOFF (counts countON and countOFF). Two ONs closer together
	''' than FalseSignalDelay count as one false signal and are merged in the way FalseSignalMode
	''' selects, with ShiftTimes removing the spare slot. The raw arrays are not changed. Both
	''' tables, relative to starttime, go to the clipboard as text.
	''' </summary>
	Public Sub ProcessFalseSignals(ByRef doprocess As Boolean)

		Dim i As Short
		Dim largercount As Object
		Dim OFFFirst As Boolean
		Dim newON, newOFF As Boolean

        Dim TestOutput As String = ""
		Dim ctr1 As Integer
		
		' Returns at once when no new edge has arrived since the last pass, unless doprocess
		' forces a pass; lastON and lastoff hold the counts already seen.
		If lastON = ctON And lastoff = ctOFF And Not doprocess Then Exit Sub
		
        ' processing is True only while this pass runs and is cleared at its end.
        processing = True

		Update1 = True
        If lastON < ctON Then
            newON = True
            lastON = ctON

        End If

        If lastoff < ctOFF Then
            newOFF = True
            lastoff = ctOFF

        End If

        countFalse = 0
		
		' Filtering runs when false-signal handling is on, or when a forced pass has at least two
		' ONs. Slots 0 to each count are copied, so the working arrays start as copies of the raw
		' ones.
		If FalseSignalON Or (doprocess And ctON >= 2) Then
            For i = 0 To ctON
                timeON(i) = tmON(i)

            Next
            For i = 0 To ctOFF
                timeOFF(i) = tmOFF(i)

            Next
            countON = ctON
            countOFF = ctOFF
            If ctON > ctOFF Then
                largercount = ctON
            Else
                largercount = ctOFF
            End If
            ' OFFFirst is set when the first recorded OFF, in slot 1, comes before the first ON.
            ' Then the OFF that follows ON slot k sits in OFF slot k + 1, which the mode code
            ' below follows.
            If tmOFF(1) < tmON(1) And tmOFF(1) <> 0 Then
                OFFFirst = True
            End If

            ' The bound countON is read once when the loop starts, so slots zeroed by ShiftTimes
            ' are still visited. The timeON(i) > 0 test keeps those zero slots, whose difference
            ' is negative, from counting as false. Example: ONs at 1000 and 1300 with
            ' FalseSignalDelay 1000 differ by 300, so slot 1 is false.
            For i = 1 To countON
                If timeON(i) - timeON(i - 1) < FalseSignalDelay And timeON(i) > 0 Then

                    countFalse = countFalse + 1

                    ' Each mode writes the kept values into slot i - 1 and its OFF, then
                    ' ShiftTimes drops slot i. The i = i - 1 makes Next revisit slot i, which now
                    ' holds the following entry.
                    Select Case FalseSignalMode
                        Case AVGONOFF
                            ' AVGONOFF stores the mean of the two ONs, which CInt rounds to the
                            ' even integer on a .5 tie: 1000 and 1301 give 1150. The paired OFFs
                            ' are averaged the same way.
                            timeON(i - 1) = CInt((timeON(i) + timeON(i - 1)) / 2.0#)
                            If OFFFirst Then
                                timeOFF(i) = CInt((timeOFF(i) + timeOFF(i + 1)) / 2.0#)
                            Else
                                timeOFF(i - 1) = CInt((timeOFF(i) + timeOFF(i - 1)) / 2.0#)
                            End If
                            ShiftTimes(i, OFFFirst)
                            i = i - 1
                        ' SECONDON moves the later ON and its OFF down into the earlier slot.
                        Case SECONDON
                            timeON(i - 1) = timeON(i)
                            If OFFFirst Then
                                timeOFF(i) = timeOFF(i + 1)
                            Else
                                timeOFF(i - 1) = timeOFF(i)
                            End If
                            ShiftTimes(i, OFFFirst)
                            i = i - 1
                        ' FIRSTON leaves slot i - 1 and its OFF as they were, so only the later ON
                        ' and its OFF are dropped.
                        Case FIRSTON
                            timeON(i - 1) = timeON(i - 1)
							
                            If OFFFirst Then
                                timeOFF(i) = timeOFF(i)
                            Else
                                timeOFF(i - 1) = timeOFF(i - 1)
                            End If
                            ShiftTimes(i, OFFFirst)
                            i = i - 1
                        ' LONGESTON compares the ON-to-OFF durations of the two pairs and keeps
                        ' the longer one; a tie keeps the earlier pair. Example without OFFFirst:
                        ' ON 1000 with OFF 1100 against ON 1300 with OFF 1700 gives 100 against
                        ' 400, so the later pair moves down.
                        Case LONGESTON
                            If OFFFirst Then
                                If timeOFF(i) - timeON(i - 1) < timeOFF(i + 1) - timeON(i) Then
                                    ' keep OFF first try more
                                    timeOFF(i) = timeOFF(i + 1)
                                    timeON(i - 1) = timeON(i)
                                Else
                                    timeOFF(i) = timeOFF(i)
                                    timeON(i - 1) = timeON(i - 1)
                                End If
                            Else
                                If timeOFF(i - 1) - timeON(i - 1) < timeOFF(i) - timeON(i) Then
                                    'discard later ON
                                    timeOFF(i - 1) = timeOFF(i)
                                    timeON(i - 1) = timeON(i)
                                Else
                                    timeOFF(i - 1) = timeOFF(i - 1)
                                    timeON(i - 1) = timeON(i - 1)
                                End If
                            End If
                            ShiftTimes(i, OFFFirst)
                            i = i - 1
                        ' SKIPFALSE keeps the earlier ON but takes the later OFF, so the merged
                        ' pair spans both: ON 1000 with OFF 1700 in the example above.
                        Case SKIPFALSE
                            If OFFFirst Then
                                timeOFF(i) = timeOFF(i + 1)
                            Else
                                timeOFF(i - 1) = timeOFF(i)
                            End If
                            timeON(i) = timeON(i - 1)
                            ShiftTimes(i, OFFFirst)
                            i = i - 1
                    End Select

                    ' starttime is reset only when a false signal was found, to the first working
                    ' OFF or ON; otherwise it keeps the value it had before the call.
                    If OFFFirst Then
                        starttime = timeOFF(0)
                    Else
                        starttime = timeON(0)
                    End If
                End If
            Next
        End If
        ' The first table lists raw times for slots 0 to ctON, the second the filtered times for
        ' slots 0 to countON, both relative to starttime. OFF slots are printed only as far as the
        ' ON count reaches.
        For i = 0 To ctON
            TestOutput = TestOutput & Str(i) & " " & Str(tmON(i) - starttime) & " " & Str(tmOFF(i) - starttime) & vbCrLf
        Next
        For i = 0 To countON
            TestOutput = TestOutput & Str(i) & " " & Str(timeON(i) - starttime) & " " & Str(timeOFF(i) - starttime) & vbCrLf
        Next
        TestOutput = TestOutput & "countON " & Str(countON) & " countOFF" & Str(countOFF) & vbCrLf
        ' With ctr1 at 0, the Epoch line shows the timeGetTime value itself.
        TestOutput = TestOutput & "Epoch = " & Str(timeGetTime - ctr1)
        ' Replaces whatever the clipboard held; PasteAndSave pastes the clipboard text into the
        ' document.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(TestOutput)

  
        processing = False
	End Sub
    ''' <summary>
    ''' Removes slot Index from both working arrays by moving every later entry down one; with
    ''' OFFFirst the OFF slot removed is Index + 1, the one paired with ON slot Index. The loops
    ''' read up to count + 1, so the arrays need at least two slots past the counts.
    ''' </summary>
    Public Sub ShiftTimes(ByRef Index As Short, ByRef OFFFirst As Boolean)
        Dim i As Short
        For i = Index To countON
            timeON(i) = timeON(i + 1)

        Next
        ' After the loop i is countON + 1, so the last slot moved from is zeroed. This leaves the
        ' tail of the array at 0 for the timeON(i) > 0 test in ProcessFalseSignals.
        timeON(i) = 0

        ' A count of 0 stays 0, so a removal from an empty list cannot make it negative.
        If countON >= 1 Then
            countON = countON - 1
        End If
        For i = If(OFFFirst, Index + 1, Index) To countOFF
            timeOFF(i) = timeOFF(i + 1)

        Next
        timeOFF(i) = 0

        If countOFF >= 1 Then
            countOFF = countOFF - 1
        End If

    End Sub
    ''' <summary>
    ''' Puts the timing state back to empty before a test. The counts and last-seen counts go to 0,
    ''' and slots 0 to 999 of all four time arrays are cleared, so each array needs at least 1000
    ''' slots. The routine then has the interface zero its own counters and clears inputbuffer.
    ''' </summary>
    Public Sub InitialiseCounters()
        Dim i As Short

        ctON = 0
        ctOFF = 0
        countON = 0
        countOFF = 0
        lastON = 0
        lastoff = 0
		
        For i = 0 To 999
            tmON(i) = 0

            timeON(i) = 0

            tmOFF(i) = 0

            timeOFF(i) = 0

        Next

        ZeroXPCounters()
		 
        ' For Bluetooth input, the received-message state is also cleared and "z" is sent to the
        ' unit.
        If BlueToothInput Then
            lastbufferlength = 0
            BTMessage = ""
            BluetoothSendMessage("z")
        End If

        inputbuffer = ""
    End Sub
    ''' <summary>
    ''' Sends the XPZeroStart byte to each selected wired interface. Serial input gets it only at
    ''' 115200 or 9600 baud; at any other rate nothing is sent over serial. With both serial and
    ''' XPV6Plus selected, both get it.
    ''' </summary>
    Public Sub ZeroXPCounters()
        'Clear XP counters

        If serialinput And baudrate = 115200 Then
            frmTimer.SerialPort.Write(Chr(XPZeroStart))
        End If

        If serialinput And baudrate = 9600 Then
            frmTimer.SerialPort.Write(Chr(XPZeroStart))
        End If

        If XPV6PlusInput Then
            USB_write(Chr(XPZeroStart))
        End If

    End Sub

	''' <summary>
	''' Inserts the clipboard text at the document's current selection, replacing any selected text.
	''' It then moves the caret to the end and saves the whole document as rich text to
	''' DocumentFileName, marking it saved.
	''' </summary>
	Public Sub PasteAndSave()

        frmDocument.RichTextBox.SelectedText = My.Computer.Clipboard.GetText
        frmDocument.RichTextBox.SelectionStart = VB.Len(frmDocument.RichTextBox.Text)
        frmDocument.RichTextBox.SelectionLength = 0
        frmDocument.RichTextBox.SelectionStart = VB.Len(frmDocument.RichTextBox.Text)
        frmDocument.RichTextBox.SaveFile(DocumentFileName)
		frmDocument.SavedChanges = True
	End Sub
    ''' <summary>
    ''' Asks Windows for its version through GetVersionExA and maps the platform and version numbers
    ''' to a name. 148 is the size of the ANSI OSVERSIONINFO structure: five 4-byte fields plus the
    ''' 128-character service-pack buffer that Space(128) fills. Platform 1 is the Windows 95 family
    ''' and 2 the NT family; any other platform gives "Failed". A known platform with an unlisted
    ''' version, such as NT 6 or later, gives "Undefined".
    ''' </summary>
    Function getVersion() As String

        Dim g_OSVer As OSVERSIONINFO
        Dim lReturn As Short

        'Set Operating System version info
        g_OSVer.dwOSVersionInfoSize = 148
        g_OSVer.szCSDVersion = Space(128)

        'Get version info (result will be 1 for success)
        lReturn = GetVersionExA(g_OSVer)

        getVersion = ""   'Default to undefined
        Select Case g_OSVer.dwPlatformId
            Case 1
                Select Case g_OSVer.dwMinorVersion
                    Case 0
                        getVersion = "Windows 95"
                    Case 10
                        getVersion = "Windows 98"
                    Case 90
                        getVersion = "Windows Millennium"
                End Select
            Case 2
                Select Case g_OSVer.dwMajorVersion
                    Case 3
                        getVersion = "Windows NT 3.51"
                    Case 4
                        getVersion = "Windows NT 4.0"
                    Case 5
                        If g_OSVer.dwMinorVersion = 0 Then
                            getVersion = "Windows 2000"
                        Else
                            getVersion = "Windows XP"
                        End If
                End Select
            Case Else
                getVersion = "Failed"
        End Select
        If getVersion = "" Then getVersion = "Undefined"
    End Function
    ''' <summary>
    ''' Sets NTOS for every result other than the three Windows 95 family names, so "Undefined" and
    ''' "Failed" also count as NT. NTOS is never set to False here.
    ''' </summary>
    Public Sub DetectAndAdjustForOS()
        Dim osversion As String
        osversion = getVersion()
        If osversion <> "Windows 95" And osversion <> "Windows 98" And osversion <> "Windows Millennium" Then
            NTOS = True
        End If
    End Sub


    ''' <summary>
    ''' The result is "Not Found" on every call.
    ''' </summary>
    Public Function CheckForXPInterface() As String
        Dim i As Short
        For i = 1 To 10
        Next
        CheckForXPInterface = "Not Found"

    End Function
    ''' <summary>
    ''' Blocks while still pumping messages until gotTime is set elsewhere. If neither serial nor
    ''' XPV6Plus is selected, it returns timeGetTime, the clock the on-screen switch records in.
    ''' </summary>
    Public Function GetTimeMS() As Integer
        If Not (serialinput Or XPV6PlusInput) Then Return timeGetTime
        If serialinput Then
            ' gotTime is cleared before the request is written, so a reply that comes back at once
            ' is not wiped out.
            gotTime = False
            frmTimer.SerialPort.Write(Chr(XPRequestTime)) 'ReadMSPulsesSince (ltime)

        End If

        If XPV6PlusInput Then
            gotTime = False
            USB_write(Chr(XPRequestTime))
        End If

        ' With both serial and XPV6Plus selected, both requests are sent before the wait begins.
        Do
			Application.DoEvents()
        Loop Until gotTime 'XPTime not XPTimeBack

        Return XPTime
    End Function

	
    ''' <summary>
    ''' Asks the serial interface for its system information, waits four seconds while pumping
    ''' messages, then drains whatever bytes have arrived into tmpbuf. If nothing has arrived, it
    ''' returns without changing XPSystemInfo, XPVersion or XPSerialNum. Otherwise byte 2 gives the
    ''' version, and bytes 3, 4 and the last byte give the serial number.
    ''' </summary>
    Public Sub GetXPSystemInfo()

        Dim tmpbuf As String
        tmpbuf = ""

        frmTimer.SerialPort.WriteLine(Chr(XPRequestSystemInfo))
        Dim n As Single = VB.Timer   ' Set start time. 
        ' Loop for 4 seconds, or until Timer wraps to 0 at midnight. 
        Do While VB.Timer < n + 4.0! And VB.Timer > n - 1.0!
            Application.DoEvents()   ' Yield to other processes. 
        Loop

        Do
            If frmTimer.SerialPort.BytesToRead = 0 Then Exit Sub
            Application.DoEvents()
            tmpbuf = tmpbuf & Chr(frmTimer.SerialPort.ReadByte())
        Loop Until frmTimer.SerialPort.BytesToRead = 0

        If tmpbuf = "" Then
            XPSystemInfo = "XP Interface unit has not been detected"
            XPVersion = "NOXP"
        End If

        Dim VersionByte
        Dim SerialByte1
        Dim SerialByte2
        Dim SerialByte3 As String
        Dim Serial As String

        ' Mid is 1-based, so the first byte of the reply is not read.
        VersionByte = (Asc(Mid(tmpbuf, 2, 1)))
        SerialByte1 = (Asc(Mid(tmpbuf, 3, 1)))
        SerialByte2 = (Asc(Mid(tmpbuf, 4, 1)))
        SerialByte3 = Asc(Right(tmpbuf, 1))

        ' Each byte gives two digits, high nibble then low: a byte of 71 gives "4" and "7", so
        ' three bytes give a six-digit serial. A nibble above 9 prints as two digits, such as
        ' "12".
        Serial = SerialByte1 \ 16 & (SerialByte1 And 15) & SerialByte2 \ 16 & (SerialByte2 And 15) & SerialByte3 \ 16L & (SerialByte3 And 15L)
        Dim msg As String = ""
        Dim shortmsg As String = "V" & CStr(VersionByte \ 16) & "." & CStr(VersionByte And 15) & "  SN " & Serial
        msg = ("System Information" & vbLf)

        ' Str puts a leading space on each part, so a version byte of 35 reads "Version  2. 3"
        ' here, while XPVersion reads "V2.3".
        msg = msg & ("Version " & Str(VersionByte \ 16) & "." & Str(VersionByte And 15) & vbLf)

        msg = msg & ("Serial No. " & Serial & vbLf)
        msg = msg & "CommPort = " & frmTimer.SerialPort.PortName & " Settings: " & CStr(frmTimer.SerialPort.BaudRate) & CStr(frmTimer.SerialPort.Parity) & CStr(frmTimer.SerialPort.StopBits) & CStr(frmTimer.SerialPort.DataBits)
        XPSystemInfo = msg
        XPVersion = "V" & CStr(VersionByte \ 16) & "." & CStr(VersionByte And 15)
        XPSerialNum = Serial
    End Sub

    ''' <summary>
    ''' Warns when targettime, in seconds by the message, is below mintm. Answering Yes shows the
    ''' options form with the target time box focused; nothing is changed here.
    ''' </summary>
    Public Sub checktargettime(ByRef mintm As Short)
        Dim msg As String
        Dim resp As Short
        If targettime < mintm Then
            msg = "Target time setting should probably be at least " & Str(mintm) & " seconds for this type of test.  Do you wish to correct this?"
            resp = MsgBox(msg, MsgBoxStyle.YesNo, "Possible Target Time Problem")
            If resp = MsgBoxResult.Yes Then
                frmOptions.Visible = True
                frmOptions.txtTargetTime.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the part after the last backslash. LastIndexOf is 0-based and Mid is 1-based, hence
    ''' the + 2: "C:\a\b.txt" has its last backslash at 4, so Mid starts at 6 and gives "b.txt".
    ''' With no backslash the start is 1 and the whole name comes back. The length asked for runs
    ''' past the end, which Mid allows. Only the backslash is looked for, unlike in
    ''' TrimFileNameFromPath.
    ''' </summary>
    Public Function TrimPathFromFileName(ByVal fullname As String) As String
        Return Mid(fullname, fullname.LastIndexOf("\") + 2,
                             fullname.Length - fullname.LastIndexOf("\") + 1)
    End Function
    ''' <summary>
    ''' Returns the folder with its trailing backslash (or slash, as the file dialogs give paths
    ''' under Mono). Example: "C:\a\b.txt" gives "C:\a\". With neither, the result is empty.
    ''' </summary>
    Public Function TrimFileNameFromPath(ByVal fullname As String) As String
        Return Mid(fullname, 1, fullname.LastIndexOfAny("\/".ToCharArray) + 1)
    End Function

End Module
