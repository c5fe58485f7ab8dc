''' <summary>
''' View > Dashboard: the input in use and its link, the switch state, the ON and OFF counts and the
''' current subject, refreshed by TimerDashboard.
''' </summary>
Friend Class FormDashboard
	Inherits System.Windows.Forms.Form

	Public Sub RefreshDashboard()
		Dim dash As String

		If serialinput Then
			dash = "Input: XP interface (serial) " & XPVersion & "  SN " & XPSerialNum & vbCrLf
			dash = dash & "Port: " & comport & IIf(frmTimer.SerialPort.IsOpen, " open", " closed") & vbCrLf
		ElseIf XPV6PlusInput Then
			dash = "Input: XPV6+ USB interface" & vbCrLf
			dash = dash & "Port: USB" & IIf(USBPortOpen, " open", " closed") & vbCrLf
		ElseIf BlueToothInput Then
			dash = "Input: Bluetooth mat" & vbCrLf
			dash = dash & "Port: " & comport & IIf(frmTimer.SerialPort.IsOpen, " open", " closed") & vbCrLf
		Else
			dash = "Input: On-screen switch" & vbCrLf & "Port: none" & vbCrLf
		End If

		' Closed when either the interface or the on-screen switch is closed, as in frmSwitchStatus.
		If SwitchStatus() Or ScreenSwitchStatus Then
			dash = dash & "Switch: CLOSED" & vbCrLf
		Else
			dash = dash & "Switch: OPEN" & vbCrLf
		End If
		dash = dash & "ON count: " & countON & "   OFF count: " & countOFF & vbCrLf
		dash = dash & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname

		LabelDashboard.Text = dash
	End Sub

	Private Sub TimerDashboard_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerDashboard.Tick
		RefreshDashboard()
	End Sub

	Private Sub FormDashboard_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Keeps the menu check mark in step with whether this window is open.
		MainForm.DashboardToolStripMenuItem.Checked = False
	End Sub
End Class
