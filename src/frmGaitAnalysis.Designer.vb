<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmGaitAnalysis
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
        Me.MdiParent = MainForm
        MainForm.Show()

	End Sub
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
	Public WithEvents cmdReset As System.Windows.Forms.Button
	Public WithEvents lblRightFlight As System.Windows.Forms.Label
	Public WithEvents lblRightContact As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblLeftContact As System.Windows.Forms.Label
	Public WithEvents lblLeftFlight As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCopy As System.Windows.Forms.Button
    Public WithEvents TimerGait As System.Windows.Forms.Timer
    Public WithEvents cmdStart As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents lblInfo As System.Windows.Forms.Label
    Public WithEvents lblLRContact As System.Windows.Forms.Label
    Public WithEvents lblLRFlight As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents lblRightFC As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblLeftFC As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents lblLeftStrikeCount As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblRightStrikeCount As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGaitAnalysis))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdReset = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lblRightFlight = New System.Windows.Forms.Label
        Me.lblRightContact = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblLeftContact = New System.Windows.Forms.Label
        Me.lblLeftFlight = New System.Windows.Forms.Label
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.TimerGait = New System.Windows.Forms.Timer(Me.components)
        Me.cmdStart = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lblLRContact = New System.Windows.Forms.Label
        Me.lblLRFlight = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblRightFC = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblLeftFC = New System.Windows.Forms.Label
        Me.lblLeftStrikeCount = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblRightStrikeCount = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(200, 320)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(81, 33)
        Me.cmdReset.TabIndex = 18
        Me.cmdReset.Text = "&Reset"
        Me.ToolTip1.SetToolTip(Me.cmdReset, "Reset the parameters for the next test.")
        Me.cmdReset.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblRightFlight)
        Me.Frame1.Controls.Add(Me.lblRightContact)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.lblLeftContact)
        Me.Frame1.Controls.Add(Me.lblLeftFlight)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 64)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(385, 97)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Times"
        '
        'lblRightFlight
        '
        Me.lblRightFlight.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblRightFlight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRightFlight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightFlight.Location = New System.Drawing.Point(104, 16)
        Me.lblRightFlight.Name = "lblRightFlight"
        Me.lblRightFlight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRightFlight.Size = New System.Drawing.Size(121, 33)
        Me.lblRightFlight.TabIndex = 9
        Me.lblRightFlight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRightContact
        '
        Me.lblRightContact.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblRightContact.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRightContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightContact.Location = New System.Drawing.Point(104, 56)
        Me.lblRightContact.Name = "lblRightContact"
        Me.lblRightContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRightContact.Size = New System.Drawing.Size(121, 33)
        Me.lblRightContact.TabIndex = 8
        Me.lblRightContact.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "avg. contact"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(73, 25)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "avg. flight"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLeftContact
        '
        Me.lblLeftContact.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblLeftContact.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeftContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeftContact.Location = New System.Drawing.Point(248, 56)
        Me.lblLeftContact.Name = "lblLeftContact"
        Me.lblLeftContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeftContact.Size = New System.Drawing.Size(121, 33)
        Me.lblLeftContact.TabIndex = 5
        Me.lblLeftContact.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLeftFlight
        '
        Me.lblLeftFlight.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblLeftFlight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeftFlight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeftFlight.Location = New System.Drawing.Point(248, 16)
        Me.lblLeftFlight.Name = "lblLeftFlight"
        Me.lblLeftFlight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeftFlight.Size = New System.Drawing.Size(121, 33)
        Me.lblLeftFlight.TabIndex = 4
        Me.lblLeftFlight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Location = New System.Drawing.Point(112, 320)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy.Size = New System.Drawing.Size(81, 33)
        Me.cmdCopy.TabIndex = 2
        Me.cmdCopy.Text = "&Save Trial"
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'TimerGait
        '
        Me.TimerGait.Enabled = True
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(24, 320)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStart.Size = New System.Drawing.Size(81, 33)
        Me.cmdStart.TabIndex = 1
        Me.cmdStart.Text = "&Start"
        Me.cmdStart.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(288, 320)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(81, 33)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "C&lose"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lblInfo)
        Me.Frame2.Controls.Add(Me.lblLRContact)
        Me.Frame2.Controls.Add(Me.lblLRFlight)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.lblRightFC)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.lblLeftFC)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 160)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(385, 153)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ratios"
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfo.Location = New System.Drawing.Point(240, 64)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo.Size = New System.Drawing.Size(137, 81)
        Me.lblInfo.TabIndex = 19
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLRContact
        '
        Me.lblLRContact.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblLRContact.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLRContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLRContact.Location = New System.Drawing.Point(104, 112)
        Me.lblLRContact.Name = "lblLRContact"
        Me.lblLRContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLRContact.Size = New System.Drawing.Size(121, 33)
        Me.lblLRContact.TabIndex = 17
        Me.lblLRContact.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLRFlight
        '
        Me.lblLRFlight.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblLRFlight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLRFlight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLRFlight.Location = New System.Drawing.Point(104, 72)
        Me.lblLRFlight.Name = "lblLRFlight"
        Me.lblLRFlight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLRFlight.Size = New System.Drawing.Size(121, 33)
        Me.lblLRFlight.TabIndex = 16
        Me.lblLRFlight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(81, 17)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "L to R contact"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(24, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(73, 25)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "L to R flight"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRightFC
        '
        Me.lblRightFC.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblRightFC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRightFC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightFC.Location = New System.Drawing.Point(104, 24)
        Me.lblRightFC.Name = "lblRightFC"
        Me.lblRightFC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRightFC.Size = New System.Drawing.Size(121, 33)
        Me.lblRightFC.TabIndex = 13
        Me.lblRightFC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(89, 25)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "flight to contact"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLeftFC
        '
        Me.lblLeftFC.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblLeftFC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeftFC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeftFC.Location = New System.Drawing.Point(248, 24)
        Me.lblLeftFC.Name = "lblLeftFC"
        Me.lblLeftFC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeftFC.Size = New System.Drawing.Size(121, 33)
        Me.lblLeftFC.TabIndex = 11
        Me.lblLeftFC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLeftStrikeCount
        '
        Me.lblLeftStrikeCount.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblLeftStrikeCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeftStrikeCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeftStrikeCount.Location = New System.Drawing.Point(256, 24)
        Me.lblLeftStrikeCount.Name = "lblLeftStrikeCount"
        Me.lblLeftStrikeCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeftStrikeCount.Size = New System.Drawing.Size(121, 33)
        Me.lblLeftStrikeCount.TabIndex = 24
        Me.lblLeftStrikeCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(97, 25)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "foot strike count"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRightStrikeCount
        '
        Me.lblRightStrikeCount.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblRightStrikeCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRightStrikeCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightStrikeCount.Location = New System.Drawing.Point(112, 24)
        Me.lblRightStrikeCount.Name = "lblRightStrikeCount"
        Me.lblRightStrikeCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRightStrikeCount.Size = New System.Drawing.Size(121, 33)
        Me.lblRightStrikeCount.TabIndex = 22
        Me.lblRightStrikeCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(288, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 25)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "left leg"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(144, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(73, 25)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "right leg"
        '
        'frmGaitAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(397, 362)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.lblLeftStrikeCount)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblRightStrikeCount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(413, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(413, 400)
        Me.Name = "frmGaitAnalysis"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gait Analysis"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
