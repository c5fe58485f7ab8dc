<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstTime
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents CommandFindCommPort As System.Windows.Forms.Button
	Public WithEvents CheckDontShow As System.Windows.Forms.CheckBox
	Public WithEvents ListInterfaceCommPort As System.Windows.Forms.ListBox
	Public WithEvents FrameCommPort As System.Windows.Forms.GroupBox
	Public WithEvents OptionXPV6 As System.Windows.Forms.RadioButton
	Public WithEvents OptionXPV6Plus As System.Windows.Forms.RadioButton
	Public WithEvents OptionXPV34 As System.Windows.Forms.RadioButton
	Public WithEvents Frame6or7 As System.Windows.Forms.GroupBox
	Public WithEvents CommandCancel As System.Windows.Forms.Button
	Public WithEvents OKButton As System.Windows.Forms.Button
	Public WithEvents PictureBMS As System.Windows.Forms.PictureBox
	Public WithEvents LabelInterfacePluggedIn As System.Windows.Forms.Label
    Public WithEvents LabelInstructions As System.Windows.Forms.Label
    Public WithEvents OptionButtonBluetooth As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxComportManualEntry As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstTime))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommandFindCommPort = New System.Windows.Forms.Button()
        Me.ListInterfaceCommPort = New System.Windows.Forms.ListBox()
        Me.OptionXPV6 = New System.Windows.Forms.RadioButton()
        Me.OptionXPV6Plus = New System.Windows.Forms.RadioButton()
        Me.OptionXPV34 = New System.Windows.Forms.RadioButton()
        Me.OptionButtonBluetooth = New System.Windows.Forms.RadioButton()
        Me.CheckDontShow = New System.Windows.Forms.CheckBox()
        Me.TextBoxComportManualEntry = New System.Windows.Forms.TextBox()
        Me.FrameCommPort = New System.Windows.Forms.GroupBox()
        Me.Frame6or7 = New System.Windows.Forms.GroupBox()
        Me.CommandCancel = New System.Windows.Forms.Button()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.PictureBMS = New System.Windows.Forms.PictureBox()
        Me.LabelInterfacePluggedIn = New System.Windows.Forms.Label()
        Me.LabelInstructions = New System.Windows.Forms.Label()
        Me.FrameCommPort.SuspendLayout()
        Me.Frame6or7.SuspendLayout()
        CType(Me.PictureBMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CommandFindCommPort
        '
        Me.CommandFindCommPort.BackColor = System.Drawing.SystemColors.Control
        Me.CommandFindCommPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandFindCommPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandFindCommPort.Location = New System.Drawing.Point(263, 256)
        Me.CommandFindCommPort.Name = "CommandFindCommPort"
        Me.CommandFindCommPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandFindCommPort.Size = New System.Drawing.Size(223, 33)
        Me.CommandFindCommPort.TabIndex = 14
        Me.CommandFindCommPort.Text = "Assist me to find the COM port"
        Me.ToolTip1.SetToolTip(Me.CommandFindCommPort, "Click this button to view step by step instructions on how to install the interfa" & _
        "ce device drivers. ")
        Me.CommandFindCommPort.UseVisualStyleBackColor = False
        '
        'ListInterfaceCommPort
        '
        Me.ListInterfaceCommPort.BackColor = System.Drawing.SystemColors.Window
        Me.ListInterfaceCommPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListInterfaceCommPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListInterfaceCommPort.Location = New System.Drawing.Point(28, 41)
        Me.ListInterfaceCommPort.Name = "ListInterfaceCommPort"
        Me.ListInterfaceCommPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListInterfaceCommPort.Size = New System.Drawing.Size(189, 43)
        Me.ListInterfaceCommPort.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ListInterfaceCommPort, "Select the COMM port that has been assigned to the USB port for the XPV6")
        '
        'OptionXPV6
        '
        Me.OptionXPV6.BackColor = System.Drawing.SystemColors.Control
        Me.OptionXPV6.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionXPV6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionXPV6.Location = New System.Drawing.Point(127, 24)
        Me.OptionXPV6.Name = "OptionXPV6"
        Me.OptionXPV6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionXPV6.Size = New System.Drawing.Size(72, 21)
        Me.OptionXPV6.TabIndex = 15
        Me.OptionXPV6.TabStop = True
        Me.OptionXPV6.Text = "XPV6"
        Me.ToolTip1.SetToolTip(Me.OptionXPV6, "Select this if you have the small USB interface unit (XPV6 or XPV6+)")
        Me.OptionXPV6.UseVisualStyleBackColor = False
        '
        'OptionXPV6Plus
        '
        Me.OptionXPV6Plus.BackColor = System.Drawing.SystemColors.Control
        Me.OptionXPV6Plus.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionXPV6Plus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionXPV6Plus.Location = New System.Drawing.Point(18, 63)
        Me.OptionXPV6Plus.Name = "OptionXPV6Plus"
        Me.OptionXPV6Plus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionXPV6Plus.Size = New System.Drawing.Size(76, 21)
        Me.OptionXPV6Plus.TabIndex = 6
        Me.OptionXPV6Plus.TabStop = True
        Me.OptionXPV6Plus.Text = "XPV6+"
        Me.ToolTip1.SetToolTip(Me.OptionXPV6Plus, "Select this if you have the small USB interface unit (XPV6Plus)")
        Me.OptionXPV6Plus.UseVisualStyleBackColor = False
        '
        'OptionXPV34
        '
        Me.OptionXPV34.BackColor = System.Drawing.SystemColors.Control
        Me.OptionXPV34.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionXPV34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionXPV34.Location = New System.Drawing.Point(18, 24)
        Me.OptionXPV34.Name = "OptionXPV34"
        Me.OptionXPV34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionXPV34.Size = New System.Drawing.Size(100, 21)
        Me.OptionXPV34.TabIndex = 5
        Me.OptionXPV34.TabStop = True
        Me.OptionXPV34.Text = "XPV 3 or 4"
        Me.ToolTip1.SetToolTip(Me.OptionXPV34, "Select this if you have the small USB interface unit (XPV3 or XPV4)")
        Me.OptionXPV34.UseVisualStyleBackColor = False
        '
        'OptionButtonBluetooth
        '
        Me.OptionButtonBluetooth.BackColor = System.Drawing.SystemColors.Control
        Me.OptionButtonBluetooth.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionButtonBluetooth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionButtonBluetooth.Location = New System.Drawing.Point(127, 63)
        Me.OptionButtonBluetooth.Name = "OptionButtonBluetooth"
        Me.OptionButtonBluetooth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionButtonBluetooth.Size = New System.Drawing.Size(115, 21)
        Me.OptionButtonBluetooth.TabIndex = 16
        Me.OptionButtonBluetooth.TabStop = True
        Me.OptionButtonBluetooth.Text = "Bluetooth"
        Me.ToolTip1.SetToolTip(Me.OptionButtonBluetooth, "Select this if you have the BlueTooth Interface.")
        Me.OptionButtonBluetooth.UseVisualStyleBackColor = False
        '
        'CheckDontShow
        '
        Me.CheckDontShow.BackColor = System.Drawing.SystemColors.Control
        Me.CheckDontShow.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckDontShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckDontShow.Location = New System.Drawing.Point(272, 369)
        Me.CheckDontShow.Name = "CheckDontShow"
        Me.CheckDontShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckDontShow.Size = New System.Drawing.Size(187, 25)
        Me.CheckDontShow.TabIndex = 12
        Me.CheckDontShow.Text = "Don't show me this form again"
        Me.ToolTip1.SetToolTip(Me.CheckDontShow, "Check this to stop this form appearing each time the programs starts. You can tur" & _
        "n display back on in the Options.")
        Me.CheckDontShow.UseVisualStyleBackColor = False
        '
        'TextBoxComportManualEntry
        '
        Me.TextBoxComportManualEntry.ForeColor = System.Drawing.Color.Black
        Me.TextBoxComportManualEntry.Location = New System.Drawing.Point(109, 16)
        Me.TextBoxComportManualEntry.Name = "TextBoxComportManualEntry"
        Me.TextBoxComportManualEntry.Size = New System.Drawing.Size(108, 20)
        Me.TextBoxComportManualEntry.TabIndex = 75
        Me.TextBoxComportManualEntry.Text = "manual entry"
        Me.ToolTip1.SetToolTip(Me.TextBoxComportManualEntry, "Manually enter the COM port name here or select from the list below")
        '
        'FrameCommPort
        '
        Me.FrameCommPort.BackColor = System.Drawing.SystemColors.Control
        Me.FrameCommPort.Controls.Add(Me.TextBoxComportManualEntry)
        Me.FrameCommPort.Controls.Add(Me.ListInterfaceCommPort)
        Me.FrameCommPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameCommPort.Location = New System.Drawing.Point(244, 160)
        Me.FrameCommPort.Name = "FrameCommPort"
        Me.FrameCommPort.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameCommPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameCommPort.Size = New System.Drawing.Size(262, 91)
        Me.FrameCommPort.TabIndex = 7
        Me.FrameCommPort.TabStop = False
        Me.FrameCommPort.Text = "Select the correct COM port"
        '
        'Frame6or7
        '
        Me.Frame6or7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6or7.Controls.Add(Me.OptionButtonBluetooth)
        Me.Frame6or7.Controls.Add(Me.OptionXPV6)
        Me.Frame6or7.Controls.Add(Me.OptionXPV6Plus)
        Me.Frame6or7.Controls.Add(Me.OptionXPV34)
        Me.Frame6or7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6or7.Location = New System.Drawing.Point(244, 49)
        Me.Frame6or7.Name = "Frame6or7"
        Me.Frame6or7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6or7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6or7.Size = New System.Drawing.Size(262, 105)
        Me.Frame6or7.TabIndex = 4
        Me.Frame6or7.TabStop = False
        Me.Frame6or7.Text = "What is the interface you will be using?"
        '
        'CommandCancel
        '
        Me.CommandCancel.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCancel.Location = New System.Drawing.Point(380, 342)
        Me.CommandCancel.Name = "CommandCancel"
        Me.CommandCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCancel.Size = New System.Drawing.Size(81, 25)
        Me.CommandCancel.TabIndex = 1
        Me.CommandCancel.Text = "Cancel"
        Me.CommandCancel.UseVisualStyleBackColor = False
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(272, 342)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.Size = New System.Drawing.Size(81, 25)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'PictureBMS
        '
        Me.PictureBMS.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBMS.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictureBMS.Image = CType(resources.GetObject("PictureBMS.Image"), System.Drawing.Image)
        Me.PictureBMS.Location = New System.Drawing.Point(4, 4)
        Me.PictureBMS.Name = "PictureBMS"
        Me.PictureBMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictureBMS.Size = New System.Drawing.Size(236, 380)
        Me.PictureBMS.TabIndex = 2
        Me.PictureBMS.TabStop = False
        '
        'LabelInterfacePluggedIn
        '
        Me.LabelInterfacePluggedIn.BackColor = System.Drawing.SystemColors.Control
        Me.LabelInterfacePluggedIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelInterfacePluggedIn.ForeColor = System.Drawing.Color.Red
        Me.LabelInterfacePluggedIn.Location = New System.Drawing.Point(246, 292)
        Me.LabelInterfacePluggedIn.Name = "LabelInterfacePluggedIn"
        Me.LabelInterfacePluggedIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelInterfacePluggedIn.Size = New System.Drawing.Size(252, 49)
        Me.LabelInterfacePluggedIn.TabIndex = 16
        Me.LabelInterfacePluggedIn.Text = "Please ensure that the interface unit is plugged in (USB) or turned ON (wireless" & _
        " interfaces) before clicking OK"
        Me.LabelInterfacePluggedIn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelInstructions
        '
        Me.LabelInstructions.BackColor = System.Drawing.SystemColors.Control
        Me.LabelInstructions.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelInstructions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelInstructions.Location = New System.Drawing.Point(244, 4)
        Me.LabelInstructions.Name = "LabelInstructions"
        Me.LabelInstructions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelInstructions.Size = New System.Drawing.Size(262, 49)
        Me.LabelInstructions.TabIndex = 3
        Me.LabelInstructions.Text = "There are some settings which have to be determined before running the KMS program" & _
        ". Please answer the following questions. "
        Me.LabelInstructions.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmFirstTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(508, 390)
        Me.Controls.Add(Me.CommandFindCommPort)
        Me.Controls.Add(Me.CheckDontShow)
        Me.Controls.Add(Me.FrameCommPort)
        Me.Controls.Add(Me.Frame6or7)
        Me.Controls.Add(Me.CommandCancel)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.PictureBMS)
        Me.Controls.Add(Me.LabelInterfacePluggedIn)
        Me.Controls.Add(Me.LabelInstructions)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirstTime"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Initial setup of the Kinematic Measurement System"
        Me.FrameCommPort.ResumeLayout(False)
        Me.FrameCommPort.PerformLayout()
        Me.Frame6or7.ResumeLayout(False)
        CType(Me.PictureBMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
