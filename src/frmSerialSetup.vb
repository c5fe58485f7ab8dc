' Lets the user drive an external timing device's buzzer, zero its counters and watch its clock,
' sending single-character commands with optional argument bytes over the serial port on frmTimer
' or through USB_write, chosen by serialinput. Load pauses frmTimer's input polling, reads the
' device's system information, then starts this form's own timer; FormClosed resumes that polling.
' Each tick asks for the time, runs frmTimer's input handler directly to read the reply, and shows
' XPTime.
Option Strict Off
Option Explicit On
Friend Class frmSerialSetup
	Inherits System.Windows.Forms.Form

    Private Sub chkBuzzerONOFF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBuzzerONOFF.CheckStateChanged

        ' Both states send a three-character frame: disable is followed by two zero characters,
        ' enable by a zero character then Chr(1).
        If chkBuzzerONOFF.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' The same bytes go out either way; serialinput only picks the transport.
            If serialinput Then
                frmTimer.SerialPort.Write(Chr(XPBuzzerDisable) & vbNullChar & vbNullChar)
            Else
                USB_write(Chr(XPBuzzerDisable) & vbNullChar & vbNullChar)
            End If
        Else
            If serialinput Then
                frmTimer.SerialPort.Write(Chr(XPBuzzerEnable) & vbNullChar & Chr(1))
            Else
                USB_write(Chr(XPBuzzerEnable) & vbNullChar & Chr(1))
            End If

        End If
    End Sub

    ''' <summary>
    ''' A bare one-character command with no argument, like the ON and Pulse buttons below.
    ''' </summary>
    Private Sub cmdBuzzerOFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBuzzerOFF.Click


        If serialinput Then
            frmTimer.SerialPort.Write(Chr(XPBuzzerOFF))
        Else
            USB_write(Chr(XPBuzzerOFF))
        End If

    End Sub

    Private Sub cmdBuzzerON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBuzzerON.Click

        If serialinput Then
            frmTimer.SerialPort.Write(Chr(XPBuzzerON))
        Else
            USB_write(Chr(XPBuzzerON))
        End If

    End Sub

    Private Sub cmdBuzzerPulse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBuzzerPulse.Click

        If serialinput Then
            frmTimer.SerialPort.Write(Chr(XPBuzzerPulse))
        Else
            USB_write(Chr(XPBuzzerPulse))
        End If

    End Sub

    ''' <summary>
    ''' The tooltip range is 1 to 255 in 0.1 s steps; the default "3" sends byte 3 for 0.3 s. Val
    ''' gives 0 for non-numeric text, which is refused with any value outside the range.
    ''' </summary>
    Private Sub cmdSetBuzzerDuration_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetBuzzerDuration.Click
        If Val(txtBuzzerDuration.Text) < 1 Or Val(txtBuzzerDuration.Text) > 255 Then
            MsgBox("Buzzer duration must be between 1 and 255 (tenths of a second)", MsgBoxStyle.OkOnly, "Invalid Buzzer Duration")
            Exit Sub
        End If
        If serialinput Then
            ' The checked number becomes the single argument character, so "12" sends Chr(12)
            ' after the command.
            frmTimer.SerialPort.Write(Chr(XPBuzzerDuration) & Chr(Val(txtBuzzerDuration.Text)))
        Else
            USB_write(Chr(XPBuzzerDuration) & Chr(Val(txtBuzzerDuration.Text)))
        End If

    End Sub

    Private Sub cmdZeroXPTimer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdZeroXPTimer.Click

        ZeroXPCounters()
    End Sub

    Private Sub frmSerialSetup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Width = 259
        Me.Height = 356

        ' This form reads replies itself through tmrCheckTime_Tick, so frmTimer's polling stays
        ' off until FormClosed turns it back on.
        frmTimer.TimerCheckInput.Enabled = False

        ' This window's own timer reads the input too, so it waits while the reply is read.
        tmrCheckTime.Enabled = False
        If serialinput Then
            GetXPSystemInfo()
        Else
            XPSystemInfo = GetXPV6PlusInfo()
        End If
        tmrCheckTime.Enabled = True

        ' Lets pending window messages run before the label shows the information just read.
        System.Windows.Forms.Application.DoEvents()
        lblXPSystemInfo.Text = XPSystemInfo
    End Sub

    Private Sub frmSerialSetup_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        frmTimer.TimerCheckInput.Enabled = True

    End Sub

    Private Sub tmrCheckTime_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrCheckTime.Tick

        ' Cleared before each request.
        gotTime = False

        If serialinput Then
            frmTimer.SerialPort.Write(Chr(XPRequestTime))
        Else
            USB_write(Chr(XPRequestTime))
        End If

        ' Runs frmTimer's input handler at once to read the reply, as its own timer is off while
        ' this form is open.
        frmTimer.TimerCheckInput_Tick(Nothing, New System.EventArgs())

        System.Windows.Forms.Application.DoEvents()
        ' Shows whatever XPTime holds after that read.
        lblXPTime.Text = FormatTime(XPTime)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The form opens as an MDI child of MainForm, which is shown here too.
        MdiParent = MainForm
        MainForm.Show()
    End Sub
End Class
