<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOnScreenSwitch
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = MainForm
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
	Public WithEvents cmdSwitch As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOnScreenSwitch))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdSwitch = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'cmdSwitch
		'
		Me.cmdSwitch.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSwitch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSwitch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSwitch.Location = New System.Drawing.Point(8, 8)
		Me.cmdSwitch.Name = "cmdSwitch"
		Me.cmdSwitch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSwitch.Size = New System.Drawing.Size(97, 65)
		Me.cmdSwitch.TabIndex = 0
		Me.cmdSwitch.Text = "Click Here"
		Me.ToolTip1.SetToolTip(Me.cmdSwitch, "Click on this button to simulate the changes in switch settings")
		Me.cmdSwitch.UseVisualStyleBackColor = False
		'
		'frmOnScreenSwitch
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(111, 79)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdSwitch)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOnScreenSwitch"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
		Me.Text = "On-Screen Switch"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
