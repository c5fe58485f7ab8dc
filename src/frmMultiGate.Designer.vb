<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultiGate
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
	Public WithEvents TimerUpdate As System.Windows.Forms.Timer
	Public WithEvents CommandEditGateSetp As System.Windows.Forms.Button
	Public CommonDialogOpenGateSetupOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents CommandGateSetup As System.Windows.Forms.Button
	Public WithEvents cmdLogTrial As System.Windows.Forms.Button
	Public WithEvents cmdProcessFalse As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdReset As System.Windows.Forms.Button
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents LabelGateCount As System.Windows.Forms.Label
	Public WithEvents lblInstructions As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblMaxVelocity As System.Windows.Forms.Label
	Public WithEvents lblAverageVelocity As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblTotalTime As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultiGate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommandEditGateSetp = New System.Windows.Forms.Button
        Me.CommandGateSetup = New System.Windows.Forms.Button
        Me.TimerUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.CommonDialogOpenGateSetupOpen = New System.Windows.Forms.OpenFileDialog
        Me.cmdLogTrial = New System.Windows.Forms.Button
        Me.cmdProcessFalse = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdReset = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelGateCount = New System.Windows.Forms.Label
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblMaxVelocity = New System.Windows.Forms.Label
        Me.lblAverageVelocity = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTotalTime = New System.Windows.Forms.Label
        Me.ListViewMultiGate = New System.Windows.Forms.ListView
        Me.SuspendLayout()
        '
        'CommandEditGateSetp
        '
        Me.CommandEditGateSetp.BackColor = System.Drawing.SystemColors.Control
        Me.CommandEditGateSetp.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandEditGateSetp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandEditGateSetp.Location = New System.Drawing.Point(8, 147)
        Me.CommandEditGateSetp.Name = "CommandEditGateSetp"
        Me.CommandEditGateSetp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandEditGateSetp.Size = New System.Drawing.Size(153, 25)
        Me.CommandEditGateSetp.TabIndex = 13
        Me.CommandEditGateSetp.Text = "Edit Gate Setup"
        Me.ToolTip1.SetToolTip(Me.CommandEditGateSetp, "Edit the currently loaded gate setup or create new gate setup files.")
        Me.CommandEditGateSetp.UseVisualStyleBackColor = False
        '
        'CommandGateSetup
        '
        Me.CommandGateSetup.BackColor = System.Drawing.SystemColors.Control
        Me.CommandGateSetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandGateSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandGateSetup.Location = New System.Drawing.Point(8, 122)
        Me.CommandGateSetup.Name = "CommandGateSetup"
        Me.CommandGateSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandGateSetup.Size = New System.Drawing.Size(153, 25)
        Me.CommandGateSetup.TabIndex = 12
        Me.CommandGateSetup.Text = "Load Gate Setup"
        Me.ToolTip1.SetToolTip(Me.CommandGateSetup, "Select an Excel file with timing gate setup information ")
        Me.CommandGateSetup.UseVisualStyleBackColor = False
        '
        'TimerUpdate
        '
        Me.TimerUpdate.Enabled = True
        Me.TimerUpdate.Interval = 200
        '
        'cmdLogTrial
        '
        Me.cmdLogTrial.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLogTrial.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLogTrial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLogTrial.Location = New System.Drawing.Point(232, 8)
        Me.cmdLogTrial.Name = "cmdLogTrial"
        Me.cmdLogTrial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLogTrial.Size = New System.Drawing.Size(97, 25)
        Me.cmdLogTrial.TabIndex = 2
        Me.cmdLogTrial.Text = "&Save Trial"
        Me.cmdLogTrial.UseVisualStyleBackColor = False
        '
        'cmdProcessFalse
        '
        Me.cmdProcessFalse.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessFalse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProcessFalse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessFalse.Location = New System.Drawing.Point(120, 8)
        Me.cmdProcessFalse.Name = "cmdProcessFalse"
        Me.cmdProcessFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdProcessFalse.Size = New System.Drawing.Size(97, 25)
        Me.cmdProcessFalse.TabIndex = 1
        Me.cmdProcessFalse.Text = "Process False"
        Me.cmdProcessFalse.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(344, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(97, 25)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(8, 8)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(97, 25)
        Me.cmdReset.TabIndex = 0
        Me.cmdReset.Text = "&Reset"
        Me.cmdReset.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(174, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(85, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Gate Count"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelGateCount
        '
        Me.LabelGateCount.BackColor = System.Drawing.SystemColors.Control
        Me.LabelGateCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelGateCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelGateCount.Location = New System.Drawing.Point(266, 46)
        Me.LabelGateCount.Name = "LabelGateCount"
        Me.LabelGateCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelGateCount.Size = New System.Drawing.Size(45, 21)
        Me.LabelGateCount.TabIndex = 14
        Me.LabelGateCount.Text = "1"
        Me.LabelGateCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblInstructions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInstructions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ForeColor = System.Drawing.Color.Red
        Me.lblInstructions.Location = New System.Drawing.Point(8, 40)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstructions.Size = New System.Drawing.Size(153, 81)
        Me.lblInstructions.TabIndex = 11
        Me.lblInstructions.Text = "Instructions"
        Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(164, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(102, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Maximum Velocity"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMaxVelocity
        '
        Me.lblMaxVelocity.BackColor = System.Drawing.Color.White
        Me.lblMaxVelocity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMaxVelocity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaxVelocity.Font = New System.Drawing.Font("Arial", 22.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxVelocity.ForeColor = System.Drawing.Color.Blue
        Me.lblMaxVelocity.Location = New System.Drawing.Point(270, 146)
        Me.lblMaxVelocity.Name = "lblMaxVelocity"
        Me.lblMaxVelocity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaxVelocity.Size = New System.Drawing.Size(174, 33)
        Me.lblMaxVelocity.TabIndex = 8
        Me.lblMaxVelocity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAverageVelocity
        '
        Me.lblAverageVelocity.BackColor = System.Drawing.Color.White
        Me.lblAverageVelocity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAverageVelocity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAverageVelocity.Font = New System.Drawing.Font("Arial", 22.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAverageVelocity.ForeColor = System.Drawing.Color.Blue
        Me.lblAverageVelocity.Location = New System.Drawing.Point(270, 108)
        Me.lblAverageVelocity.Name = "lblAverageVelocity"
        Me.lblAverageVelocity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAverageVelocity.Size = New System.Drawing.Size(174, 33)
        Me.lblAverageVelocity.TabIndex = 7
        Me.lblAverageVelocity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(162, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(103, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Average Velocity"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(187, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(79, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Total Time"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalTime
        '
        Me.lblTotalTime.BackColor = System.Drawing.Color.White
        Me.lblTotalTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalTime.Font = New System.Drawing.Font("Arial", 23.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalTime.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalTime.Location = New System.Drawing.Point(270, 70)
        Me.lblTotalTime.Name = "lblTotalTime"
        Me.lblTotalTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalTime.Size = New System.Drawing.Size(174, 33)
        Me.lblTotalTime.TabIndex = 4
        Me.lblTotalTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ListViewMultiGate
        '
        Me.ListViewMultiGate.GridLines = True
        Me.ListViewMultiGate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ListViewMultiGate.LabelEdit = True
        Me.ListViewMultiGate.Location = New System.Drawing.Point(5, 184)
        Me.ListViewMultiGate.Name = "ListViewMultiGate"
        Me.ListViewMultiGate.Size = New System.Drawing.Size(438, 112)
        Me.ListViewMultiGate.TabIndex = 16
        Me.ListViewMultiGate.UseCompatibleStateImageBehavior = False
        Me.ListViewMultiGate.View = System.Windows.Forms.View.Details
        '
        'frmMultiGate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(450, 340)
        Me.Controls.Add(Me.ListViewMultiGate)
        Me.Controls.Add(Me.CommandEditGateSetp)
        Me.Controls.Add(Me.CommandGateSetup)
        Me.Controls.Add(Me.cmdLogTrial)
        Me.Controls.Add(Me.cmdProcessFalse)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelGateCount)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblMaxVelocity)
        Me.Controls.Add(Me.lblAverageVelocity)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTotalTime)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(456, 368)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(456, 368)
        Me.Name = "frmMultiGate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Multiple Gate Test"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListViewMultiGate As System.Windows.Forms.ListView
#End Region 
End Class
