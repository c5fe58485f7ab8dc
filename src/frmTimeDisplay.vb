' Sizes the time display form to 224 by 87 and puts it at position (0, 0) when it loads.
Option Strict Off
Option Explicit On
Friend Class frmTimeDisplay
	Inherits System.Windows.Forms.Form

	Private Sub frmTimeDisplay_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Width and Height are in pixels and include the window's border and title bar.
        Me.Width = 224
        Me.Height = 87
        Me.Left = 0
        Me.Top = 0

    End Sub
	
End Class
