' Shows a full-window cue for a test: one of four stacked arrow pictures or a centred text
' message, switched only by visibility. Callers use DisplayDirection or Message, and each shows
' one element and hides the rest. While DemoSwitch is set, mouse presses and releases on the
' window or any arrow store timeGetTime readings in shared ON and OFF arrays and counters. Any key
' press ends the test by calling the stop handler of the form chosen by the FSQTest and
' DirectorTest flags.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmFSQDisplay
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' True between a recorded press and its release; it only changes while DemoSwitch is set.
	''' </summary>
	Public mousestate As Boolean
	
	Private Sub frmFSQDisplay_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		mousestate = False
		
		' The window is maximized first, so the sizes read below are those of the maximized window
		' and all four pictures cover the whole form.
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		
		
		PictureBoxBack.Left = 0
		PictureBoxBack.Top = 0
		PictureBoxBack.Width = Me.Width
		PictureBoxBack.Height = Me.Height
		
		PictureBoxFore.Left = 0
		PictureBoxFore.Top = 0
		PictureBoxFore.Width = Me.Width
		PictureBoxFore.Height = Me.Height
		
		PictureBoxLeft.Left = 0
		PictureBoxLeft.Top = 0
		PictureBoxLeft.Width = Me.Width
		PictureBoxLeft.Height = Me.Height
		
		PictureBoxRight.Left = 0
		PictureBoxRight.Top = 0
		PictureBoxRight.Width = Me.Width
		PictureBoxRight.Height = Me.Height
	End Sub
	
	''' <summary>
	''' Each arrow method leaves exactly one picture visible and the label hidden, so only one cue
	''' shows at a time.
	''' </summary>
	Public Sub LeftArrow()
		PictureBoxBack.Visible = False
		PictureBoxFore.Visible = False
		PictureBoxLeft.Visible = True
		PictureBoxRight.Visible = False
        LabelMessage.Visible = False

    End Sub
	
	Public Sub RightArrow()
		PictureBoxBack.Visible = False
		PictureBoxFore.Visible = False
		PictureBoxLeft.Visible = False
		PictureBoxRight.Visible = True
        LabelMessage.Visible = False

    End Sub
	
	Public Sub ForeArrow()
		PictureBoxBack.Visible = False
		PictureBoxFore.Visible = True
		PictureBoxLeft.Visible = False
		PictureBoxRight.Visible = False
        LabelMessage.Visible = False

    End Sub
	
	Public Sub BackArrow()
		PictureBoxBack.Visible = True
		PictureBoxFore.Visible = False
		PictureBoxLeft.Visible = False
		PictureBoxRight.Visible = False
        LabelMessage.Visible = False
    End Sub
	
	''' <summary>
	''' Holds the last text so that repeating the same message does not reassign the label.
	''' </summary>
	Dim lastmessage As String
	Public Sub Message(ByRef msgtext As String)
		If lastmessage <> msgtext Then LabelMessage.Text = msgtext
		lastmessage = msgtext
		
		PictureBoxBack.Visible = False
		PictureBoxFore.Visible = False
		PictureBoxLeft.Visible = False
		PictureBoxRight.Visible = False
		' Centres the label. With Option Strict Off the Double result is converted to an integer,
		' so a form height of 1080 and a label height of 40 give Top 520.
		LabelMessage.Top = Me.Height / 2 - LabelMessage.Height / 2
		LabelMessage.Left = Me.Width / 2 - LabelMessage.Width / 2
		LabelMessage.Visible = True
	End Sub
	
	' The arrow pictures fill the window, so presses on them count as presses on the window.
	Private Sub frmFSQDisplay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, PictureBoxLeft.MouseDown, PictureBoxRight.MouseDown, PictureBoxFore.MouseDown, PictureBoxBack.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
	
		' The counter is incremented before use, so the first press is stored at index 1, and
		' countON always equals ctON afterwards.
		If DemoSwitch Then
			mousestate = True
			ctON = ctON + 1
			tmON(ctON) = timeGetTime
			timeON(ctON) = tmON(ctON)
			countON = ctON
		End If
	End Sub
	
	Private Sub frmFSQDisplay_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, PictureBoxLeft.MouseUp, PictureBoxRight.MouseUp, PictureBoxFore.MouseUp, PictureBoxBack.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
	
		' Mirrors the press handler, so when presses and releases alternate, release n pairs with
		' press n.
		If DemoSwitch Then
			mousestate = False
			ctOFF = ctOFF + 1
			tmOFF(ctOFF) = timeGetTime
			timeOFF(ctOFF) = tmOFF(ctOFF)
			countOFF = ctOFF
		End If
	End Sub
	
	Private Sub frmFSQDisplay_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		MsgBox("Exiting Test")
		' FSQTest is checked before DirectorTest, and when neither is set, frmPlannedUnplanned is
		' stopped.
		If FSQTest Then
			Call frmFirstStep.cmdStop_Click(Nothing, New System.EventArgs())
		ElseIf DirectorTest Then 
			Call frmDirector.cmdStop_Click(Nothing, New System.EventArgs())
		Else
			Call frmPlannedUnplanned.cmdStop_Click(Nothing, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Public Sub DisplayDirection(ByRef direction As String)
        LabelMessage.Visible = False

        ' Matching is exact and case-sensitive. Any other string hides the label but leaves the
        ' pictures as they were.
        Select Case direction
            Case "fore"
                ForeArrow()
            Case "back"
                BackArrow()
            Case "left"
                LeftArrow()
            Case "right"
                RightArrow()
        End Select

    End Sub
	
End Class
