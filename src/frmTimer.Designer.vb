<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimer
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents TimerCheckInput As System.Windows.Forms.Timer

    Public WithEvents cmdView As System.Windows.Forms.Button
    Public WithEvents cmdClearData As System.Windows.Forms.Button
    Public WithEvents cmdCopyData As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdView = New System.Windows.Forms.Button()
        Me.cmdClearData = New System.Windows.Forms.Button()
        Me.cmdCopyData = New System.Windows.Forms.Button()
        Me.TextBoxSerialInput = New System.Windows.Forms.TextBox()
        Me.TimerCheckInput = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TimingGrid = New System.Windows.Forms.DataGridView()
        Me.Count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeOFF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        CType(Me.TimingGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdView
        '
        Me.cmdView.BackColor = System.Drawing.SystemColors.Control
        Me.cmdView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdView.Location = New System.Drawing.Point(384, 8)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdView.Size = New System.Drawing.Size(65, 25)
        Me.cmdView.TabIndex = 5
        Me.cmdView.Text = "<< less"
        Me.ToolTip1.SetToolTip(Me.cmdView, "show more or less detail of the serial input data")
        Me.cmdView.UseVisualStyleBackColor = False
        '
        'cmdClearData
        '
        Me.cmdClearData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClearData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClearData.Location = New System.Drawing.Point(168, 8)
        Me.cmdClearData.Name = "cmdClearData"
        Me.cmdClearData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClearData.Size = New System.Drawing.Size(137, 25)
        Me.cmdClearData.TabIndex = 2
        Me.cmdClearData.Text = "C&lear Data"
        Me.ToolTip1.SetToolTip(Me.cmdClearData, "Clear all the data currently in the Timer")
        Me.cmdClearData.UseVisualStyleBackColor = False
        '
        'cmdCopyData
        '
        Me.cmdCopyData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopyData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopyData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopyData.Location = New System.Drawing.Point(16, 8)
        Me.cmdCopyData.Name = "cmdCopyData"
        Me.cmdCopyData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopyData.Size = New System.Drawing.Size(145, 25)
        Me.cmdCopyData.TabIndex = 1
        Me.cmdCopyData.Text = "&Copy Data"
        Me.ToolTip1.SetToolTip(Me.cmdCopyData, "Copies the time data for ON and OFF switch changes to the clipboard")
        Me.cmdCopyData.UseVisualStyleBackColor = False
        '
        'TextBoxSerialInput
        '
        Me.TextBoxSerialInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBoxSerialInput.ForeColor = System.Drawing.Color.White
        Me.TextBoxSerialInput.Location = New System.Drawing.Point(461, 40)
        Me.TextBoxSerialInput.Multiline = True
        Me.TextBoxSerialInput.Name = "TextBoxSerialInput"
        Me.TextBoxSerialInput.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxSerialInput.Size = New System.Drawing.Size(256, 350)
        Me.TextBoxSerialInput.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TextBoxSerialInput, "Raw data from the serial port.")
        '
        'TimerCheckInput
        '
        Me.TimerCheckInput.Interval = 200
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(464, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Serial Data Input"
        '
        'TimingGrid
        '
        Me.TimingGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TimingGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Count, Me.TimeON, Me.TimeOFF})
        Me.TimingGrid.Location = New System.Drawing.Point(16, 40)
        Me.TimingGrid.Name = "TimingGrid"
        Me.TimingGrid.Size = New System.Drawing.Size(433, 350)
        Me.TimingGrid.TabIndex = 6
        '
        'Count
        '
        Me.Count.HeaderText = "Count"
        Me.Count.Name = "Count"
        Me.Count.Width = 150
        '
        'TimeON
        '
        Me.TimeON.HeaderText = "TimeON"
        Me.TimeON.Name = "TimeON"
        Me.TimeON.Width = 150
        '
        'TimeOFF
        '
        Me.TimeOFF.HeaderText = "TimeOFF"
        Me.TimeOFF.Name = "TimeOFF"
        Me.TimeOFF.Width = 150
        '
        'SerialPort
        '
        Me.SerialPort.ReadTimeout = 2000
        Me.SerialPort.WriteTimeout = 2000
        '
        'frmTimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(724, 402)
        Me.Controls.Add(Me.TextBoxSerialInput)
        Me.Controls.Add(Me.TimingGrid)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.cmdClearData)
        Me.Controls.Add(Me.cmdCopyData)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(730, 430)
        Me.MinimizeBox = False
        Me.Name = "frmTimer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Switch Timings"
        CType(Me.TimingGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TimingGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Count As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeOFF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialPort As System.IO.Ports.SerialPort
    Friend WithEvents TextBoxSerialInput As System.Windows.Forms.TextBox
End Class
