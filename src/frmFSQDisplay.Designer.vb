<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFSQDisplay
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFSQDisplay))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBoxFore = New System.Windows.Forms.PictureBox()
        Me.PictureBoxLeft = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRight = New System.Windows.Forms.PictureBox()
        Me.LabelMessage = New System.Windows.Forms.Label()
        Me.PictureBoxBack = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBoxFore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxFore
        '
        Me.PictureBoxFore.BackgroundImage = CType(resources.GetObject("PictureBoxFore.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxFore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxFore.Location = New System.Drawing.Point(552, 21)
        Me.PictureBoxFore.Name = "PictureBoxFore"
        Me.PictureBoxFore.Size = New System.Drawing.Size(479, 354)
        Me.PictureBoxFore.TabIndex = 0
        Me.PictureBoxFore.TabStop = False
        '
        'PictureBoxLeft
        '
        Me.PictureBoxLeft.BackgroundImage = CType(resources.GetObject("PictureBoxLeft.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxLeft.Location = New System.Drawing.Point(12, 381)
        Me.PictureBoxLeft.Name = "PictureBoxLeft"
        Me.PictureBoxLeft.Size = New System.Drawing.Size(508, 345)
        Me.PictureBoxLeft.TabIndex = 2
        Me.PictureBoxLeft.TabStop = False
        '
        'PictureBoxRight
        '
        Me.PictureBoxRight.BackgroundImage = CType(resources.GetObject("PictureBoxRight.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxRight.Location = New System.Drawing.Point(552, 381)
        Me.PictureBoxRight.Name = "PictureBoxRight"
        Me.PictureBoxRight.Size = New System.Drawing.Size(479, 354)
        Me.PictureBoxRight.TabIndex = 3
        Me.PictureBoxRight.TabStop = False
        '
        'LabelMessage
        '
        Me.LabelMessage.AutoSize = True
        Me.LabelMessage.BackColor = System.Drawing.Color.Black
        Me.LabelMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelMessage.Location = New System.Drawing.Point(4, 62)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(361, 89)
        Me.LabelMessage.TabIndex = 4
        Me.LabelMessage.Text = "message"
        '
        'PictureBoxBack
        '
        Me.PictureBoxBack.BackgroundImage = CType(resources.GetObject("PictureBoxBack.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxBack.InitialImage = Nothing
        Me.PictureBoxBack.Location = New System.Drawing.Point(12, 21)
        Me.PictureBoxBack.Name = "PictureBoxBack"
        Me.PictureBoxBack.Size = New System.Drawing.Size(508, 345)
        Me.PictureBoxBack.TabIndex = 1
        Me.PictureBoxBack.TabStop = False
        '
        'frmFSQDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(47.0!, 89.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1043, 750)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelMessage)
        Me.Controls.Add(Me.PictureBoxRight)
        Me.Controls.Add(Me.PictureBoxLeft)
        Me.Controls.Add(Me.PictureBoxBack)
        Me.Controls.Add(Me.PictureBoxFore)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 60.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFSQDisplay"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBoxFore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents PictureBoxFore As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBoxLeft As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBoxRight As System.Windows.Forms.PictureBox
	Friend WithEvents LabelMessage As System.Windows.Forms.Label
	Friend WithEvents PictureBoxBack As System.Windows.Forms.PictureBox
#End Region 
End Class
