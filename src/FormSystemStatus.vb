Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Friend Class FormSystemStatus
	Inherits System.Windows.Forms.Form
	
	
	Private Sub CommandCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCopy.Click
		' Clears the clipboard before placing the whole report text on it, so only the report is
		' left there. An empty report leaves the clipboard empty.
		My.Computer.Clipboard.Clear()
		If TextStatus.Text <> "" Then My.Computer.Clipboard.SetText(TextStatus.Text)
		
	End Sub
	
	Private Sub FormSystemStatus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Puts this window at the bottom-right of the main form's client area (its Parent, as an
		' MDI child).
		Me.Top = Me.Parent.ClientSize.Height - Me.Height
		Me.Left = Me.Parent.ClientSize.Width - Me.Width
		
	End Sub
	
	Private Sub FormSystemStatus_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Keeps the menu check mark in step with whether this window is open.
		MainForm.mnuLiveSystemStatus.Checked = False
		
	End Sub
	
	Private Sub TextStatus_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextStatus.TextChanged
		' Keeps the caret after the last character whenever the report text changes.
		TextStatus.SelectionStart = Len(TextStatus.Text)
		
	End Sub
End Class
