' Shows a measured value on a label that is kept stretched over the whole form, both on load and
' on every resize. Feedback formats the value, colours the label green on success or red on
' failure, and plays the matching over or under sound from KMSDeclares.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class FormFeedback
	Inherits System.Windows.Forms.Form

    Private Sub FormFeedback_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'This form needs to cover the graphic fully.
        LabelFeedbackValue.Width = Me.Width
        LabelFeedbackValue.Height = Me.Height
    End Sub

    Sub Feedback(ByRef success As Boolean, ByRef value1 As Single, ByRef goal As Single, ByRef percent As Boolean)
        Dim formatstring As String
        Const clwhite As Integer = 16777215
        Dim shownvalue As Single
        formatstring = "0.00"
        shownvalue = value1
        ' Decimal places shrink as the value grows, so about four significant digits show: 7.5
        ' gives "7.500" and 250 gives "250.0"; negative values also fall into the "0.000" case.
        If shownvalue < 10 Then
            formatstring = "0.000"
        End If
        If shownvalue < 100 And shownvalue >= 10 Then
            formatstring = "0.00"
        End If
        If shownvalue < 1000 And shownvalue >= 100 Then
            formatstring = "0.0"
        End If
        If shownvalue >= 1000 Then
            formatstring = "0"
        End If
        If percent = True Then
            ' With goal 10 and value 12, shownvalue becomes 0.2, and "0%" displays "20%"; a zero
            ' goal skips the division, so the raw value is shown multiplied by 100.
            If goal = 0 Then
            Else : shownvalue = (shownvalue - goal) / goal
            End If
            formatstring = "0%"
        End If
        If success Then
            LabelFeedbackValue.ForeColor = System.Drawing.ColorTranslator.FromOle(clwhite) 'set forground color to white
            LabelFeedbackValue.BackColor = System.Drawing.ColorTranslator.FromOle(49152) 'set background color to green
            LabelFeedbackValue.Text = Format(shownvalue, formatstring)
            'Play Over sound
            My.Computer.Audio.Play(KMSDeclares.oversoundfile, AudioPlayMode.Background)

        Else
            LabelFeedbackValue.ForeColor = System.Drawing.ColorTranslator.FromOle(clwhite) 'set forground color to white
            LabelFeedbackValue.BackColor = System.Drawing.ColorTranslator.FromOle(255) 'set background color to red
            LabelFeedbackValue.Text = Format(shownvalue, formatstring)
            'Play Under sound
            My.Computer.Audio.Play(KMSDeclares.undersoundfile, AudioPlayMode.Background)
        End If
    End Sub
    Private Sub FormFeedback_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        LabelFeedbackValue.Width = Me.Width
        LabelFeedbackValue.Height = Me.Height
    End Sub
End Class
