<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFeedback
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
	Public WithEvents WindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormFeedback))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.WindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.LabelFeedbackValue = New System.Windows.Forms.Label()
        CType(Me.WindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.WindowsMediaPlayer1.Enabled = True
        Me.WindowsMediaPlayer1.Location = New System.Drawing.Point(2, 12)
        Me.WindowsMediaPlayer1.Name = "WindowsMediaPlayer1"
        Me.WindowsMediaPlayer1.OcxState = CType(resources.GetObject("WindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WindowsMediaPlayer1.Size = New System.Drawing.Size(59, 49)
        Me.WindowsMediaPlayer1.TabIndex = 1
        Me.WindowsMediaPlayer1.Visible = False
        Me.LabelFeedbackValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelFeedbackValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 200.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFeedbackValue.ForeColor = System.Drawing.Color.White
        Me.LabelFeedbackValue.Location = New System.Drawing.Point(-6, 0)
        Me.LabelFeedbackValue.Name = "LabelFeedbackValue"
        Me.LabelFeedbackValue.Size = New System.Drawing.Size(1047, 338)
        Me.LabelFeedbackValue.TabIndex = 2
        Me.LabelFeedbackValue.Text = "0.0"
        Me.LabelFeedbackValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1037, 329)
        Me.Controls.Add(Me.LabelFeedbackValue)
        Me.Controls.Add(Me.WindowsMediaPlayer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(2, 22)
        Me.MinimizeBox = False
        Me.Name = "FormFeedback"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Performance Feedback"
        CType(Me.WindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelFeedbackValue As System.Windows.Forms.Label
#End Region 
End Class
