<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcessorEngine
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = My.Forms.MainForm
		My.Forms.MainForm.Show()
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
	Public WithEvents cmdUpdate As System.Windows.Forms.Button
	Public WithEvents lblCountOFF As System.Windows.Forms.Label
	Public WithEvents lblCountFalse As System.Windows.Forms.Label
	Public WithEvents lblCountON As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProcessorEngine))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdUpdate = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.lblCountOFF = New System.Windows.Forms.Label()
		Me.lblCountFalse = New System.Windows.Forms.Label()
		Me.lblCountON = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdUpdate
		'
		Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUpdate.Location = New System.Drawing.Point(72, 144)
		Me.cmdUpdate.Name = "cmdUpdate"
		Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUpdate.Size = New System.Drawing.Size(129, 21)
		Me.cmdUpdate.TabIndex = 7
		Me.cmdUpdate.Text = "Update Display"
		Me.cmdUpdate.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.lblCountOFF)
		Me.Frame1.Controls.Add(Me.lblCountFalse)
		Me.Frame1.Controls.Add(Me.lblCountON)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(16, 8)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(233, 129)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Summary"
		'
		'lblCountOFF
		'
		Me.lblCountOFF.BackColor = System.Drawing.SystemColors.HighlightText
		Me.lblCountOFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCountOFF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCountOFF.Location = New System.Drawing.Point(112, 56)
		Me.lblCountOFF.Name = "lblCountOFF"
		Me.lblCountOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCountOFF.Size = New System.Drawing.Size(65, 17)
		Me.lblCountOFF.TabIndex = 6
		Me.lblCountOFF.Text = "0"
		Me.lblCountOFF.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCountFalse
		'
		Me.lblCountFalse.BackColor = System.Drawing.SystemColors.HighlightText
		Me.lblCountFalse.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCountFalse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCountFalse.Location = New System.Drawing.Point(112, 80)
		Me.lblCountFalse.Name = "lblCountFalse"
		Me.lblCountFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCountFalse.Size = New System.Drawing.Size(65, 17)
		Me.lblCountFalse.TabIndex = 5
		Me.lblCountFalse.Text = "0"
		Me.lblCountFalse.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCountON
		'
		Me.lblCountON.BackColor = System.Drawing.SystemColors.HighlightText
		Me.lblCountON.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCountON.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCountON.Location = New System.Drawing.Point(112, 32)
		Me.lblCountON.Name = "lblCountON"
		Me.lblCountON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCountON.Size = New System.Drawing.Size(65, 17)
		Me.lblCountON.TabIndex = 4
		Me.lblCountON.Text = "0"
		Me.lblCountON.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 80)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(100, 17)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "False signal count"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 56)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(100, 25)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "OFF signal count"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 32)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(100, 25)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "ON signal count"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frmProcessorEngine
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(266, 172)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdUpdate)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProcessorEngine"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
		Me.Text = "False Signal Processing"
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
