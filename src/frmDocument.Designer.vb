<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocument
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
	Public WithEvents RichTextBox As System.Windows.Forms.RichTextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.RichTextBox = New System.Windows.Forms.RichTextBox()
		Me.SuspendLayout()
		'
		'RichTextBox
		'
		Me.RichTextBox.Dock = System.Windows.Forms.DockStyle.Fill
		Me.RichTextBox.Location = New System.Drawing.Point(0, 0)
		Me.RichTextBox.Name = "RichTextBox"
		Me.RichTextBox.Size = New System.Drawing.Size(560, 380)
		Me.RichTextBox.TabIndex = 0
		Me.RichTextBox.Text = ""
		'
		'frmDocument
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(560, 380)
		Me.Controls.Add(Me.RichTextBox)
		Me.Name = "frmDocument"
		Me.Text = "NewDocument"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
