Option Strict Off
Option Explicit On
Partial Friend Class frmSwitchStatus
	Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'this code assumes that the start-up form has already been created, i.e. In this case
        'we assume that a Form having the name MainForm has already been created...
        Me.MdiParent = MainForm
        MainForm.Show()

    End Sub

    Private Sub frmSwitchStatus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TimerStatus_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerStatus.Tick
        ' And evaluates both sides, so SwitchStatus() is called on every tick; the label shows
        ' OPEN only when both are false.
        If Not SwitchStatus() And Not ScreenSwitchStatus Then
            lblSwitch1Status.Text = "OPEN"
            ' Black on white for open; the closed branch inverts the colours.
            lblSwitch1Status.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
            lblSwitch1Status.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        Else
            lblSwitch1Status.Text = "CLOSED"
            lblSwitch1Status.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
            lblSwitch1Status.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
        End If
    End Sub
End Class
