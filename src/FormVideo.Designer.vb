<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVideo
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
	Public WithEvents WindowsMediaPlayer2 As AxWMPLib.AxWindowsMediaPlayer
	Public WithEvents WindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVideo))
		Me.AxWindowsMediaPlayer2 = New AxWMPLib.AxWindowsMediaPlayer()
		Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
		Me.LabelVideoMessage = New System.Windows.Forms.Label()
		CType(Me.AxWindowsMediaPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'AxWindowsMediaPlayer2
		'
		Me.AxWindowsMediaPlayer2.Enabled = True
		Me.AxWindowsMediaPlayer2.Location = New System.Drawing.Point(38, 398)
		Me.AxWindowsMediaPlayer2.Name = "AxWindowsMediaPlayer2"
		Me.AxWindowsMediaPlayer2.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer2.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxWindowsMediaPlayer2.Size = New System.Drawing.Size(361, 111)
		Me.AxWindowsMediaPlayer2.TabIndex = 1
		'
		'AxWindowsMediaPlayer1
		'
		Me.AxWindowsMediaPlayer1.Enabled = True
		Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(510, 387)
		Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
		Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(277, 122)
		Me.AxWindowsMediaPlayer1.TabIndex = 0
		'
		'LabelVideoMessage
		'
		Me.LabelVideoMessage.BackColor = System.Drawing.Color.Black
		Me.LabelVideoMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelVideoMessage.ForeColor = System.Drawing.Color.White
		Me.LabelVideoMessage.Location = New System.Drawing.Point(49, 9)
		Me.LabelVideoMessage.Name = "LabelVideoMessage"
		Me.LabelVideoMessage.Size = New System.Drawing.Size(749, 165)
		Me.LabelVideoMessage.TabIndex = 2
		Me.LabelVideoMessage.Text = "Video Message"
		Me.LabelVideoMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'FormVideo
		'
		Me.BackColor = System.Drawing.Color.Black
		Me.ClientSize = New System.Drawing.Size(828, 521)
		Me.Controls.Add(Me.LabelVideoMessage)
		Me.Controls.Add(Me.AxWindowsMediaPlayer1)
		Me.Controls.Add(Me.AxWindowsMediaPlayer2)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "FormVideo"
		CType(Me.AxWindowsMediaPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
	Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
	Friend WithEvents AxWindowsMediaPlayer2 As AxWMPLib.AxWindowsMediaPlayer
	Friend WithEvents LabelVideoMessage As System.Windows.Forms.Label
#End Region 
End Class
