<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmBounceInfo
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents rtbBounceInfo As System.Windows.Forms.RichTextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBounceInfo))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.rtbBounceInfo = New System.Windows.Forms.RichTextBox()
		Me.SuspendLayout()
		'
		'rtbBounceInfo
		'
		Me.rtbBounceInfo.Location = New System.Drawing.Point(8, 8)
		Me.rtbBounceInfo.Name = "rtbBounceInfo"
		Me.rtbBounceInfo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.rtbBounceInfo.Size = New System.Drawing.Size(289, 129)
		Me.rtbBounceInfo.TabIndex = 0
		Me.rtbBounceInfo.Text = ""
		Me.ToolTip1.SetToolTip(Me.rtbBounceInfo, "Information on detected bounce situations and corrective action taken. ")
		'
		'frmBounceInfo
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(311, 148)
		Me.Controls.Add(Me.rtbBounceInfo)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmBounceInfo"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Information on Bounce Processing"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
