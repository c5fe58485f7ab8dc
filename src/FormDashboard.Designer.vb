<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDashboard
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
	Public WithEvents LabelDashboard As System.Windows.Forms.Label
	Public WithEvents TimerDashboard As System.Windows.Forms.Timer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.LabelDashboard = New System.Windows.Forms.Label()
		Me.TimerDashboard = New System.Windows.Forms.Timer(Me.components)
		Me.SuspendLayout()
		'
		'LabelDashboard
		'
		Me.LabelDashboard.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LabelDashboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelDashboard.Location = New System.Drawing.Point(0, 0)
		Me.LabelDashboard.Name = "LabelDashboard"
		Me.LabelDashboard.Padding = New System.Windows.Forms.Padding(8)
		Me.LabelDashboard.Size = New System.Drawing.Size(380, 150)
		Me.LabelDashboard.TabIndex = 0
		'
		'TimerDashboard
		'
		Me.TimerDashboard.Enabled = True
		Me.TimerDashboard.Interval = 500
		'
		'FormDashboard
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(380, 150)
		Me.Controls.Add(Me.LabelDashboard)
		Me.Name = "FormDashboard"
		Me.Text = "Dashboard"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
