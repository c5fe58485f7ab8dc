' Plays the embedded media player's loaded media as soon as the form loads, and hides the form,
' without closing it, when the stream ends.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class FormMediaDisplay
	Inherits System.Windows.Forms.Form

    Private Sub FormMediaDisplay_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        WindowsMediaPlayer.Ctlcontrols.play()
    End Sub

    Private Sub WindowsMediaPlayer_EndOfStream(ByVal eventSender As System.Object, ByVal eventArgs As AxWMPLib._WMPOCXEvents_EndOfStreamEvent) Handles WindowsMediaPlayer.EndOfStream
		Me.Hide()
	End Sub

End Class
