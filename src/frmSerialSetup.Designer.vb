<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSerialSetup
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkBuzzerONOFF As System.Windows.Forms.CheckBox
    Public WithEvents cmdSetBuzzerDuration As System.Windows.Forms.Button
    Public WithEvents txtBuzzerDuration As System.Windows.Forms.TextBox
    Public WithEvents cmdBuzzerPulse As System.Windows.Forms.Button
    Public WithEvents cmdBuzzerOFF As System.Windows.Forms.Button
    Public WithEvents cmdBuzzerON As System.Windows.Forms.Button
    Public WithEvents cmdZeroXPTimer As System.Windows.Forms.Button
    Public WithEvents tmrCheckTime As System.Windows.Forms.Timer
    Public WithEvents lblXPSystemInfo As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblXPTime As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSerialSetup))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.chkBuzzerONOFF = New System.Windows.Forms.CheckBox
		Me.cmdSetBuzzerDuration = New System.Windows.Forms.Button
		Me.txtBuzzerDuration = New System.Windows.Forms.TextBox
		Me.cmdBuzzerPulse = New System.Windows.Forms.Button
		Me.cmdBuzzerOFF = New System.Windows.Forms.Button
		Me.cmdBuzzerON = New System.Windows.Forms.Button
		Me.cmdZeroXPTimer = New System.Windows.Forms.Button
		Me.tmrCheckTime = New System.Windows.Forms.Timer(Me.components)
		Me.lblXPSystemInfo = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblXPTime = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.chkBuzzerONOFF.BackColor = System.Drawing.SystemColors.Control
		Me.chkBuzzerONOFF.Checked = True
		Me.chkBuzzerONOFF.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkBuzzerONOFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBuzzerONOFF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBuzzerONOFF.Location = New System.Drawing.Point(48, 200)
		Me.chkBuzzerONOFF.Name = "chkBuzzerONOFF"
		Me.chkBuzzerONOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBuzzerONOFF.Size = New System.Drawing.Size(185, 25)
		Me.chkBuzzerONOFF.TabIndex = 9
		Me.chkBuzzerONOFF.Text = "enable or disable buzzer"
		Me.ToolTip1.SetToolTip(Me.chkBuzzerONOFF, "click to switch the enable or disable buzzer")
		Me.chkBuzzerONOFF.UseVisualStyleBackColor = False
		Me.cmdSetBuzzerDuration.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSetBuzzerDuration.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSetBuzzerDuration.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSetBuzzerDuration.Location = New System.Drawing.Point(176, 168)
		Me.cmdSetBuzzerDuration.Name = "cmdSetBuzzerDuration"
		Me.cmdSetBuzzerDuration.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSetBuzzerDuration.Size = New System.Drawing.Size(57, 25)
		Me.cmdSetBuzzerDuration.TabIndex = 8
		Me.cmdSetBuzzerDuration.Text = "set"
		Me.ToolTip1.SetToolTip(Me.cmdSetBuzzerDuration, "click to set the buzzer duration displayed")
		Me.cmdSetBuzzerDuration.UseVisualStyleBackColor = False
		Me.txtBuzzerDuration.AcceptsReturn = True
		Me.txtBuzzerDuration.BackColor = System.Drawing.SystemColors.Window
		Me.txtBuzzerDuration.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBuzzerDuration.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBuzzerDuration.Location = New System.Drawing.Point(112, 168)
		Me.txtBuzzerDuration.MaxLength = 0
		Me.txtBuzzerDuration.Name = "txtBuzzerDuration"
		Me.txtBuzzerDuration.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBuzzerDuration.Size = New System.Drawing.Size(57, 20)
		Me.txtBuzzerDuration.TabIndex = 6
		Me.txtBuzzerDuration.Text = "3"
		Me.txtBuzzerDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ToolTip1.SetToolTip(Me.txtBuzzerDuration, "Enter the buzzer duration in 1 to 255 steps of 0.1 sec - default is 0.3 secs")
		Me.cmdBuzzerPulse.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBuzzerPulse.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBuzzerPulse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBuzzerPulse.Location = New System.Drawing.Point(16, 136)
		Me.cmdBuzzerPulse.Name = "cmdBuzzerPulse"
		Me.cmdBuzzerPulse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBuzzerPulse.Size = New System.Drawing.Size(217, 25)
		Me.cmdBuzzerPulse.TabIndex = 5
		Me.cmdBuzzerPulse.Text = "Turn buzzer ON for Set time"
		Me.ToolTip1.SetToolTip(Me.cmdBuzzerPulse, "clicking this button turns the buzzer in XP Timer ON for the time set below")
		Me.cmdBuzzerPulse.UseVisualStyleBackColor = False
		Me.cmdBuzzerOFF.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBuzzerOFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBuzzerOFF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBuzzerOFF.Location = New System.Drawing.Point(16, 104)
		Me.cmdBuzzerOFF.Name = "cmdBuzzerOFF"
		Me.cmdBuzzerOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBuzzerOFF.Size = New System.Drawing.Size(217, 25)
		Me.cmdBuzzerOFF.TabIndex = 4
		Me.cmdBuzzerOFF.Text = "Turn buzzer OFF"
		Me.ToolTip1.SetToolTip(Me.cmdBuzzerOFF, "clicking this button turns the buzzer in XP Timer OFF")
		Me.cmdBuzzerOFF.UseVisualStyleBackColor = False
		Me.cmdBuzzerON.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBuzzerON.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBuzzerON.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBuzzerON.Location = New System.Drawing.Point(16, 72)
		Me.cmdBuzzerON.Name = "cmdBuzzerON"
		Me.cmdBuzzerON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBuzzerON.Size = New System.Drawing.Size(217, 25)
		Me.cmdBuzzerON.TabIndex = 3
		Me.cmdBuzzerON.Text = "Turn buzzer ON"
		Me.ToolTip1.SetToolTip(Me.cmdBuzzerON, "clicking this button turns the buzzer in XP Timer ON")
		Me.cmdBuzzerON.UseVisualStyleBackColor = False
		Me.cmdZeroXPTimer.BackColor = System.Drawing.SystemColors.Control
		Me.cmdZeroXPTimer.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdZeroXPTimer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdZeroXPTimer.Location = New System.Drawing.Point(16, 40)
		Me.cmdZeroXPTimer.Name = "cmdZeroXPTimer"
		Me.cmdZeroXPTimer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdZeroXPTimer.Size = New System.Drawing.Size(217, 25)
		Me.cmdZeroXPTimer.TabIndex = 0
		Me.cmdZeroXPTimer.Text = "Zero XP Timer"
		Me.cmdZeroXPTimer.UseVisualStyleBackColor = False
		Me.tmrCheckTime.Enabled = True
		Me.tmrCheckTime.Interval = 500
		Me.lblXPSystemInfo.BackColor = System.Drawing.Color.White
		Me.lblXPSystemInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblXPSystemInfo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblXPSystemInfo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblXPSystemInfo.Location = New System.Drawing.Point(16, 232)
		Me.lblXPSystemInfo.Name = "lblXPSystemInfo"
		Me.lblXPSystemInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblXPSystemInfo.Size = New System.Drawing.Size(217, 89)
		Me.lblXPSystemInfo.TabIndex = 10
		Me.lblXPSystemInfo.Text = "XP Interface - System Information"
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(16, 176)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(81, 17)
		Me.Label2.TabIndex = 7
		Me.Label2.Text = "buzzer duration"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(41, 25)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Timer"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblXPTime.BackColor = System.Drawing.Color.White
		Me.lblXPTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblXPTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblXPTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblXPTime.Location = New System.Drawing.Point(64, 8)
		Me.lblXPTime.Name = "lblXPTime"
		Me.lblXPTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblXPTime.Size = New System.Drawing.Size(169, 25)
		Me.lblXPTime.TabIndex = 1
		Me.lblXPTime.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(253, 328)
		Me.Controls.Add(Me.chkBuzzerONOFF)
		Me.Controls.Add(Me.cmdSetBuzzerDuration)
		Me.Controls.Add(Me.txtBuzzerDuration)
		Me.Controls.Add(Me.cmdBuzzerPulse)
		Me.Controls.Add(Me.cmdBuzzerOFF)
		Me.Controls.Add(Me.cmdBuzzerON)
		Me.Controls.Add(Me.cmdZeroXPTimer)
		Me.Controls.Add(Me.lblXPSystemInfo)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblXPTime)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSerialSetup"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
		Me.Text = "XP Serial Interface Setup"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
