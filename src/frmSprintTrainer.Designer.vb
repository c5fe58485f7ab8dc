<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSprintTrainer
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
    Public WithEvents TimerSprintTrainer As System.Windows.Forms.Timer
    Public WithEvents lblTime As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSprintTrainer))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.TextSprintTarget = New System.Windows.Forms.TextBox
		Me.TimerSprintTrainer = New System.Windows.Forms.Timer(components)
		Me.lblTime = New System.Windows.Forms.Label
		Me.GroupBoxSprintTimer = New System.Windows.Forms.GroupBox
		Me.CheckPercentageFeedback = New System.Windows.Forms.CheckBox
		Me.CommandReset = New System.Windows.Forms.Button
		Me.CommandSave = New System.Windows.Forms.Button
		Me.CheckSprintFeedback = New System.Windows.Forms.CheckBox
		Me.cmdClose = New System.Windows.Forms.Button
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblSets = New System.Windows.Forms.Label
		Me.lblReps = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.GroupBoxSprintTimer.SuspendLayout()
		Me.SuspendLayout()
		Me.TextSprintTarget.AcceptsReturn = True
		Me.TextSprintTarget.BackColor = System.Drawing.SystemColors.Window
		Me.TextSprintTarget.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextSprintTarget.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextSprintTarget.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextSprintTarget.Location = New System.Drawing.Point(213, 119)
		Me.TextSprintTarget.MaxLength = 0
		Me.TextSprintTarget.Name = "TextSprintTarget"
		Me.TextSprintTarget.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextSprintTarget.Size = New System.Drawing.Size(121, 26)
		Me.TextSprintTarget.TabIndex = 17
		Me.TextSprintTarget.Text = "0.0"
		Me.ToolTip1.SetToolTip(Me.TextSprintTarget, "Enter the target time in seconds")
		Me.TimerSprintTrainer.Enabled = True
		Me.TimerSprintTrainer.Interval = 500
		Me.lblTime.BackColor = System.Drawing.Color.Black
		Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTime.Font = New System.Drawing.Font("Times New Roman", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTime.ForeColor = System.Drawing.Color.Yellow
		Me.lblTime.Location = New System.Drawing.Point(12, 8)
		Me.lblTime.Name = "lblTime"
		Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTime.Size = New System.Drawing.Size(716, 105)
		Me.lblTime.TabIndex = 1
		Me.lblTime.Text = "0.0"
		Me.lblTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.GroupBoxSprintTimer.Controls.Add(Me.CheckPercentageFeedback)
		Me.GroupBoxSprintTimer.Controls.Add(Me.CommandReset)
		Me.GroupBoxSprintTimer.Controls.Add(Me.CommandSave)
		Me.GroupBoxSprintTimer.Controls.Add(Me.CheckSprintFeedback)
		Me.GroupBoxSprintTimer.Controls.Add(Me.TextSprintTarget)
		Me.GroupBoxSprintTimer.Controls.Add(Me.cmdClose)
		Me.GroupBoxSprintTimer.Controls.Add(Me.Label3)
		Me.GroupBoxSprintTimer.Controls.Add(Me.lblSets)
		Me.GroupBoxSprintTimer.Controls.Add(Me.lblReps)
		Me.GroupBoxSprintTimer.Controls.Add(Me.Label2)
		Me.GroupBoxSprintTimer.Controls.Add(Me.Label1)
		Me.GroupBoxSprintTimer.Location = New System.Drawing.Point(8, 116)
		Me.GroupBoxSprintTimer.Name = "GroupBoxSprintTimer"
		Me.GroupBoxSprintTimer.Size = New System.Drawing.Size(722, 198)
		Me.GroupBoxSprintTimer.TabIndex = 12
		Me.GroupBoxSprintTimer.TabStop = False
		Me.CheckPercentageFeedback.BackColor = System.Drawing.SystemColors.Control
		Me.CheckPercentageFeedback.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckPercentageFeedback.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckPercentageFeedback.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckPercentageFeedback.Location = New System.Drawing.Point(549, 119)
		Me.CheckPercentageFeedback.Name = "CheckPercentageFeedback"
		Me.CheckPercentageFeedback.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckPercentageFeedback.Size = New System.Drawing.Size(169, 33)
		Me.CheckPercentageFeedback.TabIndex = 22
		Me.CheckPercentageFeedback.Text = "% of target"
		Me.CheckPercentageFeedback.UseVisualStyleBackColor = False
		Me.CommandReset.BackColor = System.Drawing.SystemColors.Control
		Me.CommandReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandReset.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CommandReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandReset.Location = New System.Drawing.Point(533, 161)
		Me.CommandReset.Name = "CommandReset"
		Me.CommandReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandReset.Size = New System.Drawing.Size(89, 31)
		Me.CommandReset.TabIndex = 21
		Me.CommandReset.Text = "&Reset"
		Me.CommandReset.UseVisualStyleBackColor = False
		Me.CommandSave.BackColor = System.Drawing.SystemColors.Control
		Me.CommandSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandSave.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CommandSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandSave.Location = New System.Drawing.Point(437, 161)
		Me.CommandSave.Name = "CommandSave"
		Me.CommandSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandSave.Size = New System.Drawing.Size(89, 31)
		Me.CommandSave.TabIndex = 20
		Me.CommandSave.Text = "&Save"
		Me.CommandSave.UseVisualStyleBackColor = False
		Me.CheckSprintFeedback.BackColor = System.Drawing.SystemColors.Control
		Me.CheckSprintFeedback.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckSprintFeedback.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckSprintFeedback.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckSprintFeedback.Location = New System.Drawing.Point(349, 119)
		Me.CheckSprintFeedback.Name = "CheckSprintFeedback"
		Me.CheckSprintFeedback.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckSprintFeedback.Size = New System.Drawing.Size(194, 33)
		Me.CheckSprintFeedback.TabIndex = 19
		Me.CheckSprintFeedback.Text = "Provide feedback"
		Me.CheckSprintFeedback.UseVisualStyleBackColor = False
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(629, 161)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(89, 31)
		Me.cmdClose.TabIndex = 12
		Me.cmdClose.Text = "&Close"
		Me.cmdClose.UseVisualStyleBackColor = False
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(29, 119)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(177, 25)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "target time (seconds)"
		Me.lblSets.BackColor = System.Drawing.Color.White
		Me.lblSets.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSets.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSets.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSets.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSets.Location = New System.Drawing.Point(421, 58)
		Me.lblSets.Name = "lblSets"
		Me.lblSets.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSets.Size = New System.Drawing.Size(297, 54)
		Me.lblSets.TabIndex = 16
		Me.lblSets.Text = "0"
		Me.lblSets.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblReps.BackColor = System.Drawing.Color.White
		Me.lblReps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblReps.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblReps.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblReps.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblReps.Location = New System.Drawing.Point(5, 58)
		Me.lblReps.Name = "lblReps"
		Me.lblReps.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblReps.Size = New System.Drawing.Size(297, 54)
		Me.lblReps.TabIndex = 15
		Me.lblReps.Text = "0"
		Me.lblReps.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 28.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(429, 14)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(281, 46)
		Me.Label2.TabIndex = 14
		Me.Label2.Text = "SETS"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 28.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(13, 14)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(281, 46)
		Me.Label1.TabIndex = 13
		Me.Label1.Text = "REPS"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(742, 323)
		Me.Controls.Add(Me.GroupBoxSprintTimer)
		Me.Controls.Add(Me.lblTime)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MaximumSize = New System.Drawing.Size(748, 351)
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(748, 351)
		Me.Name = "frmSprintTrainer"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Sprint Trainer"
		Me.GroupBoxSprintTimer.ResumeLayout(False)
		Me.GroupBoxSprintTimer.PerformLayout()
		Me.ResumeLayout(False)
	End Sub
	Friend WithEvents GroupBoxSprintTimer As System.Windows.Forms.GroupBox
    Public WithEvents CheckPercentageFeedback As System.Windows.Forms.CheckBox
    Public WithEvents CommandReset As System.Windows.Forms.Button
    Public WithEvents CommandSave As System.Windows.Forms.Button
    Public WithEvents CheckSprintFeedback As System.Windows.Forms.CheckBox
    Public WithEvents TextSprintTarget As System.Windows.Forms.TextBox
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblSets As System.Windows.Forms.Label
    Public WithEvents lblReps As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
