' A first-run setup dialog that lets the user choose an input type and a serial port, reading and
' writing shared globals: serialinput, BlueToothInput, XPV6PlusInput, baudrate, comport and
' firsttime. On load it fills the port list from the system's serial port names, then checks the
' option button and selects the port that match those globals. The option handlers show or hide
' the port frame, and OK copies the choice back into the globals before closing. Comport is also
' written as soon as a list item is selected or the text box loses focus, so Cancel does not
' restore it.
Partial Friend Class frmFirstTime
    Inherits System.Windows.Forms.Form
	
	Private Sub frmFirstTime_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' The list must be filled before the loop below, which matches comport against its items.
		GetInstalledCOMPorts()
		
		If XPV6PlusInput = True Then
            OptionXPV6Plus.Checked = True
		End If
		' The baud rate picks between the two serial options: 115200 checks OptionXPV6 and 9600
		' checks OptionXPV34.
		If serialinput = True And baudrate = 115200 Then
            OptionXPV6.Checked = True
		End If
		If serialinput = True And baudrate = 9600 Then
            OptionXPV34.Checked = True
        End If
		If serialinput = True Or BlueToothInput = True Then
			FrameCommPort.Visible = True
			CommandFindCommPort.Visible = True
		Else
			FrameCommPort.Text = "Interface"
			CommandFindCommPort.Visible = False
		End If
		'get previous set value of comm port into the list box
		Dim i As Integer
		
		' Setting SelectedIndex raises SelectedIndexChanged, which writes comport and the text
		' box. With an empty list the loop body never runs.
		For i = 0 To ListInterfaceCommPort.Items.Count - 1
			If ListInterfaceCommPort.Items.Count > 0 Then
				If comport = ListInterfaceCommPort.Items(i).ToString Then
					ListInterfaceCommPort.SelectedIndex = i
					Exit For
				End If
			Else
				Exit For
			End If
		Next 
		TextBoxComportManualEntry.Text = comport
        If BlueToothInput = True Then
			OptionButtonBluetooth.Checked = True
		End If
		' Any other serial rate, such as 57600, falls back to OptionXPV6. The XPV6Plus check is
		' repeated afterwards so that it is applied last.
		If serialinput = True And baudrate <> 9600 Then
			OptionXPV6.Checked = True
		End If
		If XPV6PlusInput = True Then
			OptionXPV6Plus.Checked = True
		End If
		
	End Sub
	
    Private Sub CommandCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCancel.Click
		'acts just in the same way as X button

        Me.Close()

	End Sub
	
	Private Sub CommandFindCommPort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandFindCommPort.Click
        ShellEx("http://www.sensor-vendor.example/support/", EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", Me.Handle.ToInt32)
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		' The Bluetooth and XPV6Plus choices leave baudrate at its previous value.
		If OptionButtonBluetooth.Checked = True Then
            BlueToothInput = True
			XPV6PlusInput = False
			serialinput = False
		End If
		If OptionXPV6Plus.Checked = True Then
			BlueToothInput = False
			XPV6PlusInput = True
			serialinput = False
		End If
		If OptionXPV6.Checked = True Then
			BlueToothInput = False
			serialinput = True
			baudrate = 115200
			XPV6PlusInput = False
		End If
		If OptionXPV34.Checked = True Then
			BlueToothInput = False
			serialinput = True
			baudrate = 9600
			XPV6PlusInput = False
		End If

        ' "manual entry" is the text box placeholder. While it remains, the port comes from the
        ' list. If nothing is selected, the handler returns before firsttime is set and before
        ' Close, so the dialog stays open even though the input flags were already written.
        If TextBoxComportManualEntry.Text = "manual entry" Then
            If ListInterfaceCommPort.SelectedIndex = -1 Then
                Exit Sub
            Else
                comport = CStr(ListInterfaceCommPort.SelectedItem)
            End If
        Else
            comport = TextBoxComportManualEntry.Text
        End If

        ' A checked box converts to 1 and an indeterminate one to 2. Both are nonzero, so both
        ' count as true.
        If CInt(CheckDontShow.CheckState) Then
            firsttime = False
        End If

		Me.Close()
	End Sub
	
	Private Sub OptionXPV34_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionXPV34.CheckedChanged
		If eventSender.Checked Then
			FrameCommPort.Visible = True
			CommandFindCommPort.Visible = True
		End If
	End Sub
	
	Private Sub OptionXPV6_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionXPV6.CheckedChanged
		If eventSender.Checked Then
			FrameCommPort.Visible = True
			CommandFindCommPort.Visible = True
		End If
	End Sub
	
	''' <summary>
	''' Only the XPV6Plus option hides the port frame, and each handler acts only when its button
	''' becomes checked.
	''' </summary>
	Private Sub OptionXPV6Plus_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionXPV6Plus.CheckedChanged
		If eventSender.Checked Then
			FrameCommPort.Visible = False
			CommandFindCommPort.Visible = False
		End If
	End Sub

    Private Sub OptionButtonBluetooth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionButtonBluetooth.CheckedChanged
        If OptionButtonBluetooth.Checked Then
            FrameCommPort.Visible = True
            CommandFindCommPort.Visible = True
        End If

    End Sub
    Public Sub GetInstalledCOMPorts()
        Dim i As Int16
        For Each sp As String In My.Computer.Ports.SerialPortNames
            ' A name that ends in a stray character after its number, as some drivers report it,
            ' loses that character; the saved port is matched against these names on load.
            If Not IsNumeric(Microsoft.VisualBasic.Right(sp, 1)) Then sp = sp.Substring(0, Len(sp) - 1)
            ListInterfaceCommPort.Items.Add(sp)
            i = i + 1
            ' Str puts a leading space before a non-negative number, so the message reads " 1 -
            ' COM3 found". The counter starts at 0, so with no ports the total reads " 0 serial
            ' ports found".
            ReportStatus(Str(i) & " - " & sp & " found")
        Next

        ReportStatus(Str(i) & " serial ports found")

    End Sub

    ''' <summary>
    ''' Whatever the box holds when it loses focus, the placeholder included, becomes comport.
    ''' </summary>
    Private Sub TextBoxComportManualEntry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxComportManualEntry.LostFocus
        comport = TextBoxComportManualEntry.Text
        ReportStatus("ComPort set to " & comport)
    End Sub

    Private Sub ListInterfaceCommPort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListInterfaceCommPort.SelectedIndexChanged
        If Me.ListInterfaceCommPort.SelectedIndex >= 0 Then
            comport = ListInterfaceCommPort.SelectedItem.ToString
            TextBoxComportManualEntry.Text = comport
        End If

    End Sub

    ''' <summary>
    ''' Clicking clears the placeholder and deselects the list, so OK takes the typed text instead
    ''' of a list item.
    ''' </summary>
    Private Sub TextBoxComportManualEntry_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBoxComportManualEntry.MouseClick
        If TextBoxComportManualEntry.Text = "manual entry" Then
            TextBoxComportManualEntry.ForeColor = Color.Black
            TextBoxComportManualEntry.Text = ""
        End If
        ListInterfaceCommPort.SelectedIndex = -1

    End Sub
End Class
