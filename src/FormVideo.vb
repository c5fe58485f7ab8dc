' Runs a maximised video window with two media players, each sized to 90% of the form and centred,
' and a message strip across the top. When DemoSwitch is True, mouse presses and releases append
' timer readings to shared ON and OFF arrays for other code to read. Any key press ends the test
' through FormDoubleVAT's stop handler. Each player reports its own media errors in a message box.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Imports WMPLib
Imports AxWMPLib


Friend Class FormVideo
    Inherits System.Windows.Forms.Form

    Dim mousestate As Boolean
    ''' <summary>
    ''' Last text passed to Message, so a repeated text is not written to the label again.
    ''' </summary>
    Dim mem As String

    ''' <summary>
    ''' A single space hides the label, and any other new text shows it. Because mem starts as
    ''' Nothing, which VB compares equal to "", a first call with "" changes nothing.
    ''' </summary>
    Public Sub Message(ByRef msgtext As String)

        If mem <> msgtext Then
            If msgtext = " " Then
                LabelVideoMessage.Visible = False
            Else
                LabelVideoMessage.Visible = True
            End If
            LabelVideoMessage.Text = msgtext
        End If
        mem = msgtext

    End Sub

    Private Sub FormVideo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Maximized

        ' Example: a form 1000 wide gives a player 900 wide with Left (1000 - 900) / 2 = 50, so
        ' the margins are equal. The same sizing is repeated in FormVideo_Resize.
        AxWindowsMediaPlayer1.Width = Me.Width * 0.9
        AxWindowsMediaPlayer1.Height = Me.Height * 0.9

        AxWindowsMediaPlayer2.Width = Me.Width * 0.9
        AxWindowsMediaPlayer2.Height = Me.Height * 0.9

        AxWindowsMediaPlayer1.Left = (Me.Width - AxWindowsMediaPlayer1.Width) / 2
        AxWindowsMediaPlayer1.Top = (Me.Height - AxWindowsMediaPlayer1.Height) / 2

        AxWindowsMediaPlayer2.Left = (Me.Width - AxWindowsMediaPlayer2.Width) / 2
        AxWindowsMediaPlayer2.Top = (Me.Height - AxWindowsMediaPlayer2.Height) / 2

        LabelVideoMessage.Left = 0
        LabelVideoMessage.Top = 0
        LabelVideoMessage.Width = Me.Width

    End Sub


    Private Sub FormVideo_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) _
    Handles Me.MouseDown

        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

        ' The counter is raised before the store, so the first press lands at index 1. countON is
        ' kept equal to ctON, so both give the number of presses recorded.
        If DemoSwitch = True Then
            mousestate = True
            ctON = ctON + 1
            tmON(ctON) = timeGetTime
            timeON(ctON) = tmON(ctON)
            countON = ctON
        End If

    End Sub

    Private Sub FormVideo_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) _
    Handles Me.MouseUp

        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

        ' Mirrors MouseDown with the OFF arrays, so entry n of the OFF arrays is the nth release.
        If DemoSwitch = True Then
            mousestate = False
            ctOFF = ctOFF + 1
            tmOFF(ctOFF) = timeGetTime
            timeOFF(ctOFF) = tmOFF(ctOFF)
            countOFF = ctOFF
        End If

    End Sub

    ''' <summary>
    ''' Reacts to any key, not just one. It shows the notice first, then stops the test.
    ''' </summary>
    Private Sub FormVideo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        MsgBox("Exiting Test")

        FormDoubleVAT.cmdStop_Click(Nothing, New System.EventArgs())

        ' Puts the key back unchanged. Handled is set only for a zero character, so other keys go
        ' on to normal processing.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub FormVideo_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        AxWindowsMediaPlayer1.Width = Me.Width * 0.9
        AxWindowsMediaPlayer1.Height = Me.Height * 0.9

        AxWindowsMediaPlayer2.Width = Me.Width * 0.9
        AxWindowsMediaPlayer2.Height = Me.Height * 0.9

        AxWindowsMediaPlayer1.Left = (Me.Width - AxWindowsMediaPlayer1.Width) / 2
        AxWindowsMediaPlayer1.Top = (Me.Height - AxWindowsMediaPlayer1.Height) / 2

        AxWindowsMediaPlayer2.Left = (Me.Width - AxWindowsMediaPlayer2.Width) / 2
        AxWindowsMediaPlayer2.Top = (Me.Height - AxWindowsMediaPlayer2.Height) / 2

        ' Top is not reset here, so the label keeps the Top of 0 set in Load.
        LabelVideoMessage.Left = 0
        LabelVideoMessage.Width = Me.Width

    End Sub

    Private Sub AxWindowsMediaPlayer1_MediaError(ByVal sender As Object, _
    ByVal e As AxWMPLib._WMPOCXEvents_MediaErrorEvent) _
    Handles AxWindowsMediaPlayer1.MediaError

        Try
            ' If you cast to IWMPMedia2, you can get the name of the media.
            Dim errItemEx As WMPLib.IWMPMedia2 = CType(e.pMediaObject, WMPLib.IWMPMedia2)

            ' Get the IWMPErrorItem to access the error information.
            Dim errorItem As WMPLib.IWMPErrorItem = errItemEx.Error

            ' The error code is shown in hex, together with the source URL of the failing item.
            MessageBox.Show("Media error " + errorItem.errorCode.ToString("X") + " in " + errItemEx.sourceURL)

        Catch ex As InvalidCastException
            ' Reached when the error object cannot be cast to IWMPMedia2, so no URL or code is
            ' available.
            MessageBox.Show("Player error.")
        End Try

    End Sub

    ''' <summary>
    ''' Same handling as the first player, so a message box also names which source failed in this
    ''' player.
    ''' </summary>
    Private Sub AxWindowsMediaPlayer2_MediaError(ByVal sender As Object, _
ByVal e As AxWMPLib._WMPOCXEvents_MediaErrorEvent) _
Handles AxWindowsMediaPlayer2.MediaError

        Try
            ' If you cast to IWMPMedia2, you can get the name of the media.
            Dim errItemEx As WMPLib.IWMPMedia2 = CType(e.pMediaObject, WMPLib.IWMPMedia2)

            ' Get the IWMPErrorItem to access the error information.
            Dim errorItem As WMPLib.IWMPErrorItem = errItemEx.Error

            MessageBox.Show("Media error " + errorItem.errorCode.ToString("X") + " in " + errItemEx.sourceURL)

        Catch ex As InvalidCastException
            MessageBox.Show("Player error.")
        End Try

    End Sub

End Class
