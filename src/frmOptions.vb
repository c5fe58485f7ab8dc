' Copies the program's shared settings into the form's controls on Load, and on OK checks the
' entries and writes them back before saving the configuration and opening the chosen input port.
' The formloading flag is raised for the whole of Load, because setting each direction box's
' CheckState fires its handler, and those handlers call the direction checks. cmdOK_Click runs in
' a fixed order: direction checks, then the numeric fields, then check boxes, radio buttons, the
' port and the baud rate. Any failed step shows a message and returns before SaveConfig and Close,
' but values stored by earlier steps stay in the shared variables. The comm port comes from the
' list or from the text box, whose placeholder text "manual entry" means the list is used.
#Region "Options Form"
#Region "frmOptions - form to display and set parameters for calculating times in TimerForm"
Friend Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only between the start and end of frmOptions_Load; while set, both direction checks
    ''' return False without a message, and cmdOK_Click leaves at its first check.
    ''' </summary>
    Private formloading As Boolean = False

    Private Sub chkFalseProcessON_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Each direction box re-runs its group's check on every change, so the message appears as soon
    ''' as the last of the four boxes is cleared; the returned value is not used here.
    ''' </summary>
    Private Sub chkForeward_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkForeward.CheckStateChanged
        Call VerifyFSQDirections()
    End Sub

    Private Sub chkBackward_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBackward.CheckStateChanged
        Call VerifyFSQDirections()
    End Sub

    Private Sub chkIDfore_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIDfore.CheckStateChanged
        Call VerifyIDDirections()
    End Sub

    Private Sub chkIDback_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIDback.CheckStateChanged
        Call VerifyIDDirections()
    End Sub

    Private Sub chkIDleft_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIDleft.CheckStateChanged
        Call VerifyIDDirections()
    End Sub
    Private Sub chkIDright_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIDright.CheckStateChanged
        Call VerifyIDDirections()
    End Sub

    Private Sub chkLeft_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLeft.CheckStateChanged
        Call VerifyFSQDirections()
    End Sub

    Private Sub chkRight_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRight.CheckStateChanged
        Call VerifyFSQDirections()
    End Sub

    ''' <summary>
    ''' Returns True when at least one of the four First Step boxes is not Unchecked; if all four
    ''' are Unchecked it shows the message and returns False. Nothing converts to False for a
    ''' Boolean, so during loading the result is False.
    ''' </summary>
    Private Function VerifyFSQDirections() As Boolean
        If formloading = True Then
            Return Nothing
        End If

        ' An indeterminate box counts as a chosen direction here.
        If chkForeward.CheckState = CheckState.Unchecked And chkBackward.CheckState = CheckState.Unchecked And chkLeft.CheckState = CheckState.Unchecked And chkRight.CheckState = CheckState.Unchecked Then
            MsgBox("A minimum of one direction must be selected for the First Step Quickness Test", MsgBoxStyle.Critical, "FSQ setup problem")
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Same test as VerifyFSQDirections for the four Intelligent Director boxes, but the result
    ''' comes back as an Object holding a Boolean, which cmdOK_Click compares with False.
    ''' </summary>
    Private Function VerifyIDDirections() As Object
        If formloading = True Then
            Return False
        End If

        If chkIDfore.CheckState = CheckState.Unchecked And chkIDback.CheckState = CheckState.Unchecked And chkIDleft.CheckState = CheckState.Unchecked And chkIDright.CheckState = CheckState.Unchecked Then
            MsgBox("A minimum of one direction must be selected for the Intelligent Director Test", MsgBoxStyle.Critical, "Intelligent Director setup problem")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Validates and stores every setting, then saves and closes; returning early leaves the form
    ''' open.
    ''' </summary>
    Public Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If VerifyFSQDirections() = False Then
            ' Runs when every First Step box is cleared; returns before anything is stored.
            TabPageFirstStep.Show()
            Exit Sub
        End If

        If VerifyIDDirections() = False Then
            TabPageDirector.Show()
            Exit Sub
        End If

        If formloading = True Then
            Exit Sub
        End If

        ' Val reads the leading number and ignores the rest, so "2.5s" gives 2.5 and "abc" gives
        ' 0, which is rejected.
        If Val(txtTargetTime.Text) >= 1.0# Then
            targettime = Val(txtTargetTime.Text)
        Else
            MsgBox("Target time must be >= 1.0 seconds", MsgBoxStyle.OkOnly, "Minimum Target Time")
            Exit Sub
        End If

        If Val(txtTargetNumber.Text) >= 1.0# Then
            ' Stored as soon as it passes, even if a later field fails and the method returns
            ' before SaveConfig.
            targetnumber = Val(txtTargetNumber.Text)
        Else
            MsgBox("Target number must be >= 1 repetition", MsgBoxStyle.OkOnly, "Minimum Target Number")
            Exit Sub
        End If

        'Get the false signal delay
        If Val(txtFalseSignalDelay.Text) >= 1 Then
            ' Val gives 0 for an empty or non-numeric entry, so it falls to the message below.
            FalseSignalDelay = Val(txtFalseSignalDelay.Text)
        Else
            MsgBox("False signal delay must be >= 1 ms", MsgBoxStyle.OkOnly, "Minimum False Signal Delay")
            Exit Sub
        End If

        'Get gate sound
        GateSound = chkGateSound.CheckState

        'Get test end sound
        PlayTestEndSound = chkSoundTestEnd.CheckState

        'Get units
        UNITS = optMetres.Checked

        'Get box height
        If Val(txtBoxHeight.Text) <= 2 And Val(txtBoxHeight.Text) > 0 Then
            ' Exactly 2.0 is accepted; zero and negative entries are not.
            boxheight = Val(txtBoxHeight.Text)
        Else
            ' Reached for values above 2 or at or below 0, for example 2.1, 0 or text with no
            ' leading number.
            MsgBox("Box height must be more than 0 and less than 2.0 metres", MsgBoxStyle.OkOnly, "Invalid Box Height")
            Exit Sub
        End If

        'Get box test duration
        If (Val(txtBoxTestDuration.Text) <= 180) And (Val(txtBoxTestDuration.Text) >= 10) Then
            ' Both limits are inclusive: 10 and 180 pass, while 9.5 and 181 do not.
            boxtestduration = Val(txtBoxTestDuration.Text)
        Else
            MsgBox("Duration of Box Test must be between 10 and 180 seconds", MsgBoxStyle.OkOnly, "Invalid Box Test Duration")
            Exit Sub
        End If

        'Get the Intelligent Director delay
        If (Val(txtIDDelay.Text) <= 5000) And (Val(txtIDDelay.Text) >= 0) Then
            ' Inclusive range, so 0 ms (no delay) and 5000 ms are both accepted.
            IDDelay = Val(txtIDDelay.Text)
        Else
            MsgBox("Direction arrow delay for Intelligent Director must be between 0 and 5,000 milliseconds", MsgBoxStyle.OkOnly, "Invalid direction delay")
            Exit Sub
        End If

        'Get false signal automatic processing option
        If chkFalseProcessON.CheckState = CheckState.Unchecked Then
            ' Checked and Indeterminate both turn the option on; only Unchecked turns it off.
            FalseSignalON = False
        Else
            FalseSignalON = True
        End If

        'Get FSQforeward 
        If chkForeward.CheckState = CheckState.Unchecked Then
            FSQforeward = False
        Else
            FSQforeward = True
        End If

        'Get FSQbackward 
        If chkBackward.CheckState = CheckState.Unchecked Then
            FSQbackward = False
        Else
            FSQbackward = True
        End If
        'Get FSQleft 
        If chkLeft.CheckState = CheckState.Unchecked Then
            FSQleft = False
        Else
            FSQleft = True
        End If

        'Get FSQright 
        If chkRight.CheckState = CheckState.Unchecked Then
            FSQright = False
        Else
            FSQright = True
        End If

        'Get IDforeward 
        If chkIDfore.CheckState = CheckState.Unchecked Then
            IDforeward = False
        Else
            IDforeward = True
        End If

        'Get IDbackward 
        If chkIDback.CheckState = CheckState.Unchecked Then
            IDbackward = False
        Else
            IDbackward = True
        End If
        'Get IDleft 
        If chkIDleft.CheckState = CheckState.Unchecked Then
            IDleft = False
        Else
            IDleft = True
        End If

        'Get IDright 
        If chkIDright.CheckState = CheckState.Unchecked Then
            IDright = False
        Else
            IDright = True
        End If

        ' When the box is checked but NTOS is False, exceloutput keeps its previous value; Load
        ' disables the box in that case. SetupExcelKMS runs only while ExcelObjectOutput is still
        ' Nothing, so opening the form again does not repeat the setup.
        If chkOutputExcel.CheckState = CheckState.Unchecked Then
            exceloutput = False
        Else
            If NTOS Then
                exceloutput = True
                If ExcelObjectOutput Is Nothing Then
                    Call SetupExcelKMS()
                End If
            End If
        End If

        'Get firsttime
        If CheckShowSetup.CheckState = CheckState.Checked Then
            ' Here only Checked counts, unlike the tests above, where any state but Unchecked
            ' counts.
            firsttime = True
        Else
            firsttime = False
        End If

        'Get false signal mode
        If optAverage.Checked = True Then
            ' Each checked button assigns its mode in turn; if no button is checked,
            ' FalseSignalMode keeps its previous value.
            FalseSignalMode = AVGONOFF
        End If
        If optLongestON.Checked = True Then
            FalseSignalMode = LONGESTON
        End If
        If optSecondON.Checked = True Then
            FalseSignalMode = SECONDON
        End If
        If optFirstON.Checked = True Then
            FalseSignalMode = FIRSTON
        End If
        If optSkipFalse.Checked = True Then
            FalseSignalMode = SKIPFALSE
        End If

        ' All four input radio buttons sit on TabPageGeneral, so at most one of these blocks runs.
        If optSerial.Checked = True Then
            serialinput = True
            XPV6PlusInput = False
            BlueToothInput = False
        End If

        If optUSBInput.Checked = True Then
            serialinput = False
            XPV6PlusInput = True
            BlueToothInput = False
        End If

        If OptionBlueTooth.Checked = True Then
            BlueToothInput = True
            serialinput = False
            XPV6PlusInput = False
        End If

        ' The XBee choice sets XBeeInput and clears the other three input flags.
        If OptionXBee.Checked = True Then
            XBeeInput = True
            serialinput = False
            XPV6PlusInput = False
            BlueToothInput = False
        End If

        ' Runs after the input flags are updated and before the port steps, so it runs even when
        ' no comm port is chosen and the method returns below.
        MainForm.SetupMenuOptions()

        'Get the comm port name - select from list or enter manually
        If TextBoxComportManualEntry.Text = "manual entry" Then
            'take the entry as selected from the list box
            If ListBoxCommPort.SelectedIndex = -1 Then
                'no comm port has been selected
                Exit Sub
            Else
                'port taken from the list box has been selected
                comport = ListBoxCommPort.SelectedItem
            End If
        Else
            'take the entry in the text box
            comport = TextBoxComportManualEntry.Text
        End If
        ' Reached only with a port name from the list or the text box; when the box still shows
        ' its placeholder and no list item is selected, the method has already returned without
        ' saving or closing.
        ReportStatus("COMM port selected: " & comport)

        'Get baud rate; with none selected the stored rate stays
        If Me.ListBoxBaudRate.SelectedIndex >= 0 Then baudrate = CInt(Me.ListBoxBaudRate.Items(Me.ListBoxBaudRate.SelectedIndex))
        ' Str puts a leading space before a positive number, so 9600 is reported as " 9600".
        ReportStatus("Baud rate selected: " & Str(baudrate))

        ' A port is opened here only for serial or Bluetooth input; the USB and XBee choices open
        ' nothing in this method.
        If serialinput = True Then
            frmTimer.OpenSerialPort()
        End If

        If BlueToothInput = True Then
            ReportStatus("Attempting to open BlueTooth port: " & comport)
            Call OpenBluetoothPort()
        End If

        ' Reached only after every check above has passed, so a rejected entry never reaches the
        ' saved configuration.
        SaveConfig()

        MainForm.mnuViewOptions.Checked = False
        Me.Close()
    End Sub

    Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Must be set before any CheckState assignment below, or the direction handlers would run
        ' their checks on a half-filled form.
        formloading = True

        'Set the size of the form
        Me.Width = 456
        ' Working size while the controls are filled; the final size is set at the end of Load.
        Me.Height = 337

        'Find the available serial ports
        FindAvailableSerialPorts()

        'Load values from declares
        txtTargetTime.Text = Str(targettime)
        txtTargetNumber.Text = Str(targetnumber)
        ' GateSound and PlayTestEndSound hold CheckState values, which cmdOK_Click writes back
        ' unchanged.
        chkGateSound.CheckState = GateSound
        chkSoundTestEnd.CheckState = PlayTestEndSound

        ' METRIC is what True becomes as a number, matching UNITS = optMetres.Checked in
        ' cmdOK_Click. Any other value leaves both unit buttons unchecked.
        If UNITS = METRIC Then optMetres.Checked = True
        If UNITS = IMPERIAL Then optInches.Checked = True

        txtFalseSignalDelay.Text = Str(FalseSignalDelay)

        ' Always two decimals, so a stored 1.5 shows as "1.50".
        txtBoxHeight.Text = Format(boxheight, "0.00")
        txtBoxTestDuration.Text = Str(boxtestduration)

        txtIDDelay.Text = Str(IDDelay)

        If FalseSignalON = True Then
            chkFalseProcessON.CheckState = CheckState.Checked
        Else
            chkFalseProcessON.CheckState = CheckState.Unchecked
        End If

        If FSQforeward = True Then
            chkForeward.CheckState = CheckState.Checked
        Else
            chkForeward.CheckState = CheckState.Unchecked
        End If

        If FSQbackward = True Then
            chkBackward.CheckState = CheckState.Checked
        Else
            chkBackward.CheckState = CheckState.Unchecked
        End If

        If FSQleft = True Then
            chkLeft.CheckState = CheckState.Checked
        Else
            chkLeft.CheckState = CheckState.Unchecked
        End If

        If FSQright = True Then
            chkRight.CheckState = CheckState.Checked
        Else
            chkRight.CheckState = CheckState.Unchecked
        End If

        If IDforeward = True Then
            chkIDfore.CheckState = CheckState.Checked
        Else
            chkIDfore.CheckState = CheckState.Unchecked
        End If

        If IDbackward = True Then
            chkIDback.CheckState = CheckState.Checked
        Else
            chkIDback.CheckState = CheckState.Unchecked
        End If

        If IDleft = True Then
            chkIDleft.CheckState = CheckState.Checked
        Else
            chkIDleft.CheckState = CheckState.Unchecked
        End If

        If IDright = True Then
            chkIDright.CheckState = CheckState.Checked
        Else
            chkIDright.CheckState = CheckState.Unchecked
        End If

        ' If FalseSignalMode matches none of the five constants, no mode button is set by this
        ' code.
        If FalseSignalMode = AVGONOFF Then optAverage.Checked = True
        If FalseSignalMode = LONGESTON Then optLongestON.Checked = True
        If FalseSignalMode = SECONDON Then optSecondON.Checked = True
        If FalseSignalMode = FIRSTON Then optFirstON.Checked = True
        If FalseSignalMode = SKIPFALSE Then optSkipFalse.Checked = True

        ' Checking one radio button clears the others in its group, so if several flags are True,
        ' the last one applied here stays checked.
        If serialinput = True Then optSerial.Checked = True
        If XPV6PlusInput = True Then optUSBInput.Checked = True
        If BlueToothInput = True Then OptionBlueTooth.Checked = True

        If exceloutput = True Then
            chkOutputExcel.CheckState = CheckState.Checked
        Else
            chkOutputExcel.CheckState = CheckState.Unchecked
        End If

        If firsttime = True Then
            CheckShowSetup.CheckState = CheckState.Checked
        Else
            CheckShowSetup.CheckState = CheckState.Unchecked
        End If

        'Disable excel output option if not running on NTOS
        If NTOS = False Then
            ' Leaves the Excel box visible but unusable; cmdOK_Click also ignores a checked box
            ' when NTOS is False.
            chkOutputExcel.Enabled = False
        End If

        'Set the comm port selection
        Dim I As Short
        ' Looks for an exact match between comport and a list entry; if none matches, the list
        ' keeps no selection.
        For I = 0 To Me.ListBoxCommPort.Items.Count - 1

            If Me.ListBoxCommPort.Items.Count <= 0 Then Exit For
            If comport = Me.ListBoxCommPort.Items(I) Then
                ' Setting SelectedIndex fires ListBoxCommPort_SelectedIndexChanged, which writes
                ' the same name back into comport and the text box.
                Me.ListBoxCommPort.SelectedIndex = I
                Exit For
            End If
        Next I
        ' Because the text box now holds comport, cmdOK_Click takes the port from the text box
        ' unless comport is the placeholder text itself.
        TextBoxComportManualEntry.Text = comport

        'Set the baud rate selection
        For I = 0 To Me.ListBoxBaudRate.Items.Count - 1 'the item baudrate appears in List box
            If Me.ListBoxBaudRate.Items.Count <= 0 Then Exit For
            ' Val turns a list entry such as "9600" into a number so it can be compared with
            ' baudrate.
            If baudrate = Val(Me.ListBoxBaudRate.Items(I)) Then
                Me.ListBoxBaudRate.SelectedIndex = I
                Exit For
            End If
        Next I

        ' Cleared only after every box is set, so changes the user makes from now on run the
        ' direction checks.
        formloading = False

        ' Final size, replacing the working size set at the start of Load.
        Me.Width = 540
        Me.Height = 400

    End Sub

    ''' <summary>
    ''' Fires on both check and uncheck; only the button that became checked sets UNITS. UNITS
    ''' changes at once, even if the form is closed without OK.
    ''' </summary>
    Private Sub optInches_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInches.CheckedChanged

        If eventSender.Checked Then
            If optInches.Checked = True Then
                UNITS = IMPERIAL
            End If
        End If

    End Sub


    ''' <summary>
    ''' Sets the shared flag at once when the button becomes checked; unchecking it does not clear
    ''' the flag.
    ''' </summary>
    Private Sub OptionBlueTooth_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        If eventSender.Checked Then
            BlueToothInput = True
        End If

    End Sub

    ''' <summary>
    ''' Like the Bluetooth handler: it only ever sets XBeeInput to True.
    ''' </summary>
    Private Sub OptionXBee_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        If eventSender.Checked Then
            XBeeInput = True
        End If

    End Sub

    ''' <summary>
    ''' Counterpart of optInches_CheckedChanged; cmdOK_Click sets UNITS again from
    ''' optMetres.Checked.
    ''' </summary>
    Private Sub optMetres_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optMetres.CheckedChanged

        If eventSender.Checked Then
            If optMetres.Checked = True Then
                UNITS = METRIC
            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends every port name the system reports to the list without clearing it first, reporting
    ''' each one and then the total.
    ''' </summary>
    Private Sub FindAvailableSerialPorts()

        Dim comcount As Short : comcount = 0
        Dim portstr As String : portstr = ""

        For Each portstr In My.Computer.Ports.SerialPortNames
            ' A name that ends in a stray character after its number, as some drivers report it,
            ' loses that character; "COM3" stays "COM3".
            If Not IsNumeric(Microsoft.VisualBasic.Right(portstr, 1)) Then portstr = portstr.Substring(0, Len(portstr) - 1)
            ' The names are added in the order the system returns them; Load then selects the one
            ' equal to comport.
            ListBoxCommPort.Items.Add(portstr)
            comcount = comcount + 1
            ReportStatus(Str(comcount) & " - " & portstr & " found")
        Next

        ' Reports zero when the system reports no ports, leaving the list empty.
        ReportStatus(Str(comcount) & " serial ports found")

    End Sub

    ''' <summary>
    ''' Clears the placeholder on first focus so the user types into an empty box; any other text is
    ''' left in place.
    ''' </summary>
    Private Sub TextBoxComportManualEntry_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxComportManualEntry.GotFocus
        If TextBoxComportManualEntry.Text = "manual entry" Then
            TextBoxComportManualEntry.ForeColor = Color.Black
            TextBoxComportManualEntry.Text = ""
        End If

    End Sub

    Private Sub TextBoxComportManualEntry_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxComportManualEntry.LostFocus
        ' Stores the text at once, even when it is empty.
        comport = TextBoxComportManualEntry.Text
        ReportStatus("ComPort set to " & comport)
    End Sub

    ''' <summary>
    ''' Selecting a list entry replaces the placeholder in the text box, so cmdOK_Click then takes
    ''' the port from the text box.
    ''' </summary>
    Private Sub ListBoxCommPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxCommPort.SelectedIndexChanged

        ' A SelectedIndex of -1 (no selection, including the reset done by a mouse click on the
        ' text box) changes nothing.
        If ListBoxCommPort.SelectedIndex >= 0 Then
            comport = ListBoxCommPort.SelectedItem.ToString
            TextBoxComportManualEntry.Text = comport
        End If

    End Sub

    ''' <summary>
    ''' Clicking the text box clears any list selection, so the typed text is what cmdOK_Click uses.
    ''' </summary>
    Private Sub TextBoxComportManualEntry_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TextBoxComportManualEntry.MouseClick
        If TextBoxComportManualEntry.Text = "manual entry" Then
            TextBoxComportManualEntry.ForeColor = Color.Black
            TextBoxComportManualEntry.Text = ""

        End If
        ListBoxCommPort.SelectedIndex = -1
    End Sub
End Class
#End Region
#End Region
