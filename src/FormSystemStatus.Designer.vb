<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSystemStatus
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
	Public WithEvents CommandCopy As System.Windows.Forms.Button
	Public WithEvents TextStatus As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSystemStatus))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.CommandCopy = New System.Windows.Forms.Button()
		Me.TextStatus = New System.Windows.Forms.TextBox()
		Me.SuspendLayout()
		'
		'CommandCopy
		'
		Me.CommandCopy.BackColor = System.Drawing.SystemColors.Control
		Me.CommandCopy.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandCopy.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandCopy.Location = New System.Drawing.Point(224, 293)
		Me.CommandCopy.Name = "CommandCopy"
		Me.CommandCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandCopy.Size = New System.Drawing.Size(105, 29)
		Me.CommandCopy.TabIndex = 1
		Me.CommandCopy.Text = "Copy"
		Me.ToolTip1.SetToolTip(Me.CommandCopy, "Copies the text above to the clipboard for pasting into an email or document.")
		Me.CommandCopy.UseVisualStyleBackColor = False
		'
		'TextStatus
		'
		Me.TextStatus.AcceptsReturn = True
		Me.TextStatus.BackColor = System.Drawing.SystemColors.Window
		Me.TextStatus.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextStatus.Location = New System.Drawing.Point(8, 8)
		Me.TextStatus.MaxLength = 0
		Me.TextStatus.Multiline = True
		Me.TextStatus.Name = "TextStatus"
		Me.TextStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextStatus.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.TextStatus.Size = New System.Drawing.Size(321, 279)
		Me.TextStatus.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.TextStatus, "Running report on the system status.")
		Me.TextStatus.WordWrap = False
		'
		'FormSystemStatus
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(337, 334)
		Me.Controls.Add(Me.CommandCopy)
		Me.Controls.Add(Me.TextStatus)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 23)
		Me.Name = "FormSystemStatus"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Realtime System Status"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
