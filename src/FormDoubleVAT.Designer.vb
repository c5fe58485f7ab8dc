<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDoubleVAT
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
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
	Public WithEvents TimerVAT As System.Windows.Forms.Timer
	Public WithEvents cmdReset As System.Windows.Forms.Button
	Public WithEvents cmdStop As System.Windows.Forms.Button
	Public WithEvents cmdStart As System.Windows.Forms.Button
	Public WithEvents cmdCopyResults As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents lblAverageTime As System.Windows.Forms.Label
	Public WithEvents lblBestTime As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDoubleVAT))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.TextBoxVideoFolder = New System.Windows.Forms.TextBox
Me.TimerVAT = New System.Windows.Forms.Timer(components)
Me.cmdReset = New System.Windows.Forms.Button
Me.cmdStop = New System.Windows.Forms.Button
Me.cmdStart = New System.Windows.Forms.Button
Me.cmdCopyResults = New System.Windows.Forms.Button
Me.cmdClose = New System.Windows.Forms.Button
Me.lblAverageTime = New System.Windows.Forms.Label
Me.lblBestTime = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.OpenFileDialogVideoFolder = New System.Windows.Forms.OpenFileDialog
Me.ListViewVAT = New System.Windows.Forms.ListView
Me.SuspendLayout()
'
'TextBoxVideoFolder
'
Me.TextBoxVideoFolder.Location = New System.Drawing.Point(5, 53)
Me.TextBoxVideoFolder.Name = "TextBoxVideoFolder"
Me.TextBoxVideoFolder.Size = New System.Drawing.Size(400, 20)
Me.TextBoxVideoFolder.TabIndex = 10
Me.TextBoxVideoFolder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.ToolTip1.SetToolTip(Me.TextBoxVideoFolder, "Video File Folder - double-click to browse.")
'
'TimerVAT
'
Me.TimerVAT.Interval = 10
'
'cmdReset
'
Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdReset.Location = New System.Drawing.Point(238, 7)
Me.cmdReset.Name = "cmdReset"
Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdReset.Size = New System.Drawing.Size(65, 41)
Me.cmdReset.TabIndex = 5
Me.cmdReset.Text = "&Reset"
Me.cmdReset.UseVisualStyleBackColor = False
'
'cmdStop
'
Me.cmdStop.BackColor = System.Drawing.SystemColors.Control
Me.cmdStop.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdStop.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdStop.Location = New System.Drawing.Point(94, 7)
Me.cmdStop.Name = "cmdStop"
Me.cmdStop.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdStop.Size = New System.Drawing.Size(65, 41)
Me.cmdStop.TabIndex = 4
Me.cmdStop.Text = "S&top"
Me.cmdStop.UseVisualStyleBackColor = False
'
'cmdStart
'
Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdStart.Location = New System.Drawing.Point(22, 7)
Me.cmdStart.Name = "cmdStart"
Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdStart.Size = New System.Drawing.Size(65, 41)
Me.cmdStart.TabIndex = 3
Me.cmdStart.Text = "&Start"
Me.cmdStart.UseVisualStyleBackColor = False
'
'cmdCopyResults
'
Me.cmdCopyResults.BackColor = System.Drawing.SystemColors.Control
Me.cmdCopyResults.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCopyResults.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCopyResults.Location = New System.Drawing.Point(166, 7)
Me.cmdCopyResults.Name = "cmdCopyResults"
Me.cmdCopyResults.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCopyResults.Size = New System.Drawing.Size(65, 41)
Me.cmdCopyResults.TabIndex = 2
Me.cmdCopyResults.Text = "&Save Trial"
Me.cmdCopyResults.UseVisualStyleBackColor = False
'
'cmdClose
'
Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdClose.Location = New System.Drawing.Point(310, 7)
Me.cmdClose.Name = "cmdClose"
Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdClose.Size = New System.Drawing.Size(65, 41)
Me.cmdClose.TabIndex = 1
Me.cmdClose.Text = "C&lose"
Me.cmdClose.UseVisualStyleBackColor = False
'
'lblAverageTime
'
Me.lblAverageTime.BackColor = System.Drawing.Color.White
Me.lblAverageTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblAverageTime.Cursor = System.Windows.Forms.Cursors.Default
Me.lblAverageTime.Font = New System.Drawing.Font("Arial", 23.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblAverageTime.ForeColor = System.Drawing.Color.Blue
Me.lblAverageTime.Location = New System.Drawing.Point(53, 98)
Me.lblAverageTime.Name = "lblAverageTime"
Me.lblAverageTime.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblAverageTime.Size = New System.Drawing.Size(123, 33)
Me.lblAverageTime.TabIndex = 9
Me.lblAverageTime.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'lblBestTime
'
Me.lblBestTime.BackColor = System.Drawing.Color.White
Me.lblBestTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblBestTime.Cursor = System.Windows.Forms.Cursors.Default
Me.lblBestTime.Font = New System.Drawing.Font("Arial", 23.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblBestTime.ForeColor = System.Drawing.Color.Blue
Me.lblBestTime.Location = New System.Drawing.Point(211, 98)
Me.lblBestTime.Name = "lblBestTime"
Me.lblBestTime.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblBestTime.Size = New System.Drawing.Size(123, 33)
Me.lblBestTime.TabIndex = 6
Me.lblBestTime.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(211, 79)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(125, 17)
Me.Label2.TabIndex = 7
Me.Label2.Text = "Best Time"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label1
'
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(45, 79)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(129, 17)
Me.Label1.TabIndex = 8
Me.Label1.Text = "Average Time"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'OpenFileDialogVideoFolder
'
Me.OpenFileDialogVideoFolder.FileName = "OpenFileDialogVideoFolder"
'
'ListViewVAT
'
Me.ListViewVAT.FullRowSelect = True
Me.ListViewVAT.GridLines = True
Me.ListViewVAT.Location = New System.Drawing.Point(3, 139)
Me.ListViewVAT.Name = "ListViewVAT"
Me.ListViewVAT.Size = New System.Drawing.Size(401, 320)
Me.ListViewVAT.TabIndex = 11
Me.ListViewVAT.UseCompatibleStateImageBehavior = False
Me.ListViewVAT.View = System.Windows.Forms.View.Details
'
'FormDoubleVAT
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(409, 462)
Me.Controls.Add(Me.ListViewVAT)
Me.Controls.Add(Me.TextBoxVideoFolder)
Me.Controls.Add(Me.cmdReset)
Me.Controls.Add(Me.cmdStop)
Me.Controls.Add(Me.cmdStart)
Me.Controls.Add(Me.cmdCopyResults)
Me.Controls.Add(Me.cmdClose)
Me.Controls.Add(Me.lblAverageTime)
Me.Controls.Add(Me.lblBestTime)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(4, 23)
Me.MaximizeBox = False
Me.MaximumSize = New System.Drawing.Size(425, 500)
Me.MinimizeBox = False
Me.MinimumSize = New System.Drawing.Size(425, 500)
Me.Name = "FormDoubleVAT"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
Me.Text = "Double Video Agility Test"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents TextBoxVideoFolder As System.Windows.Forms.TextBox
	Friend WithEvents OpenFileDialogVideoFolder As System.Windows.Forms.OpenFileDialog
	Friend WithEvents ListViewVAT As System.Windows.Forms.ListView
#End Region 
End Class
