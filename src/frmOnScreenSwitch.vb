Friend Class frmOnScreenSwitch
	Inherits System.Windows.Forms.Form
	
	Public Sub cmdSwitch_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdSwitch.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		
		ScreenSwitchStatus = True
		
		' Pre-increment means the first press is stored at index 1, and ctON always equals the
		' number of presses recorded so far.
		ctON = ctON + 1
		tmON(ctON) = timeGetTime
		timeON(ctON) = tmON(ctON)
		countON = ctON
		
	End Sub
	
	Public Sub cmdSwitch_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdSwitch.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		
		ScreenSwitchStatus = False
		
		' Release counts run separately from press counts, so the first release lands at index 1
		' of the off arrays.
		ctOFF = ctOFF + 1
		tmOFF(ctOFF) = timeGetTime
		timeOFF(ctOFF) = tmOFF(ctOFF)
		countOFF = ctOFF
		
	End Sub
	
	Private Sub cmdSwitch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdSwitch.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		' A held key repeats its key-down; only the first one is a press.
		If ScreenSwitchStatus Then Exit Sub
		ScreenSwitchStatus = True
		
		ctON = ctON + 1
		tmON(ctON) = timeGetTime
		timeON(ctON) = tmON(ctON)
		countON = ctON
	End Sub
	
	Private Sub cmdSwitch_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdSwitch.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		ScreenSwitchStatus = False
		
		ctOFF = ctOFF + 1
		tmOFF(ctOFF) = timeGetTime
		timeOFF(ctOFF) = tmOFF(ctOFF)
		countOFF = ctOFF
	End Sub
	
	Private Sub frmOnScreenSwitch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Me.Width = 117
		Me.Height = 107
		' As an MDI child, this pins the panel to the right edge of the main form's client area
		' (its Parent) at the top. For example, a client area 800 wide gives Left = 800 - 117 = 683.
		Me.Left = Me.Parent.ClientSize.Width - Me.Width
		Me.Top = 0
	End Sub
End Class
