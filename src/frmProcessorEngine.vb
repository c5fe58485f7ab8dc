' Form that calls ProcessFalseSignals(True), then shows ctON, ctOFF and countFalse in labels, on
' load and on each Update click.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Friend Class frmProcessorEngine
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
		ProcessFalseSignals(True)
		lblCountON.Text = Str(ctON)
		lblCountOFF.Text = Str(ctOFF)
		lblCountFalse.Text = Str(countFalse)
	End Sub
	
	Private Sub frmProcessorEngine_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Reuses the Update handler so the labels are filled when the form opens.
		cmdUpdate_Click(cmdUpdate, New System.EventArgs())
		Me.Width = 272
		Me.Height = 200
	End Sub
End Class
