<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSquad
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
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
	Public WithEvents CommandEditSquadFile As System.Windows.Forms.Button
	Public WithEvents CommandNextAthlete As System.Windows.Forms.Button
	Public WithEvents CommandPreviousAthlete As System.Windows.Forms.Button
	Public WithEvents TimerUpdateSquadWindow As System.Windows.Forms.Timer
	Public WithEvents TextSearchSquad As System.Windows.Forms.TextBox
    Public CommonDialogOpenSquadFileOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents CommandSelectSquadFile As System.Windows.Forms.Button
	Public WithEvents ListAthletes As System.Windows.Forms.ListBox
	Public WithEvents LabelNumberOfAthleteSelected As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSquad))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.CommandEditSquadFile = New System.Windows.Forms.Button
		Me.CommandNextAthlete = New System.Windows.Forms.Button
		Me.CommandPreviousAthlete = New System.Windows.Forms.Button
		Me.TextSearchSquad = New System.Windows.Forms.TextBox
		Me.ListAthletes = New System.Windows.Forms.ListBox
		Me.LabelNumberOfAthleteSelected = New System.Windows.Forms.Label
		Me.TimerUpdateSquadWindow = New System.Windows.Forms.Timer(Me.components)
		Me.CommonDialogOpenSquadFileOpen = New System.Windows.Forms.OpenFileDialog
		Me.CommandSelectSquadFile = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'CommandEditSquadFile
		'
		Me.CommandEditSquadFile.BackColor = System.Drawing.SystemColors.Control
		Me.CommandEditSquadFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandEditSquadFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandEditSquadFile.Location = New System.Drawing.Point(296, 144)
		Me.CommandEditSquadFile.Name = "CommandEditSquadFile"
		Me.CommandEditSquadFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandEditSquadFile.Size = New System.Drawing.Size(129, 33)
		Me.CommandEditSquadFile.TabIndex = 6
		Me.CommandEditSquadFile.Text = "Edit Squad File"
		Me.ToolTip1.SetToolTip(Me.CommandEditSquadFile, "Edit the current squad file or create a new squad file")
		Me.CommandEditSquadFile.UseVisualStyleBackColor = False
		'
		'CommandNextAthlete
		'
		Me.CommandNextAthlete.BackColor = System.Drawing.SystemColors.Control
		Me.CommandNextAthlete.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandNextAthlete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandNextAthlete.Location = New System.Drawing.Point(368, 112)
		Me.CommandNextAthlete.Name = "CommandNextAthlete"
		Me.CommandNextAthlete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandNextAthlete.Size = New System.Drawing.Size(25, 25)
		Me.CommandNextAthlete.TabIndex = 5
		Me.CommandNextAthlete.Text = ">"
		Me.ToolTip1.SetToolTip(Me.CommandNextAthlete, "Select next athlete")
		Me.CommandNextAthlete.UseVisualStyleBackColor = False
		'
		'CommandPreviousAthlete
		'
		Me.CommandPreviousAthlete.BackColor = System.Drawing.SystemColors.Control
		Me.CommandPreviousAthlete.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandPreviousAthlete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandPreviousAthlete.Location = New System.Drawing.Point(328, 112)
		Me.CommandPreviousAthlete.Name = "CommandPreviousAthlete"
		Me.CommandPreviousAthlete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandPreviousAthlete.Size = New System.Drawing.Size(25, 25)
		Me.CommandPreviousAthlete.TabIndex = 4
		Me.CommandPreviousAthlete.Text = "<"
		Me.ToolTip1.SetToolTip(Me.CommandPreviousAthlete, "Select previous athlete")
		Me.CommandPreviousAthlete.UseVisualStyleBackColor = False
		'
		'TextSearchSquad
		'
		Me.TextSearchSquad.AcceptsReturn = True
		Me.TextSearchSquad.BackColor = System.Drawing.SystemColors.Window
		Me.TextSearchSquad.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextSearchSquad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.TextSearchSquad.Location = New System.Drawing.Point(296, 48)
		Me.TextSearchSquad.MaxLength = 0
		Me.TextSearchSquad.Multiline = True
		Me.TextSearchSquad.Name = "TextSearchSquad"
		Me.TextSearchSquad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextSearchSquad.Size = New System.Drawing.Size(129, 33)
		Me.TextSearchSquad.TabIndex = 2
		Me.TextSearchSquad.Text = "Enter search text"
		Me.ToolTip1.SetToolTip(Me.TextSearchSquad, "Click here and start typing to find first match")
		'
		'ListAthletes
		'
		Me.ListAthletes.BackColor = System.Drawing.SystemColors.Window
		Me.ListAthletes.Cursor = System.Windows.Forms.Cursors.Default
		Me.ListAthletes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListAthletes.Location = New System.Drawing.Point(8, 8)
		Me.ListAthletes.MaximumSize = New System.Drawing.Size(273, 407)
		Me.ListAthletes.Name = "ListAthletes"
		Me.ListAthletes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ListAthletes.Size = New System.Drawing.Size(273, 407)
		Me.ListAthletes.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.ListAthletes, "Scroll and select athlete or subject")
		'
		'LabelNumberOfAthleteSelected
		'
		Me.LabelNumberOfAthleteSelected.BackColor = System.Drawing.SystemColors.Control
		Me.LabelNumberOfAthleteSelected.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelNumberOfAthleteSelected.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelNumberOfAthleteSelected.Location = New System.Drawing.Point(296, 88)
		Me.LabelNumberOfAthleteSelected.Name = "LabelNumberOfAthleteSelected"
		Me.LabelNumberOfAthleteSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelNumberOfAthleteSelected.Size = New System.Drawing.Size(129, 17)
		Me.LabelNumberOfAthleteSelected.TabIndex = 3
		Me.LabelNumberOfAthleteSelected.Text = "0 of 0 in squad file"
		Me.LabelNumberOfAthleteSelected.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ToolTip1.SetToolTip(Me.LabelNumberOfAthleteSelected, "Number of currently selected athlete or subject of the total number of athletes i" & _
		"n squad file")
		'
		'TimerUpdateSquadWindow
		'
		Me.TimerUpdateSquadWindow.Enabled = True
		Me.TimerUpdateSquadWindow.Interval = 1000
		'
		'CommandSelectSquadFile
		'
		Me.CommandSelectSquadFile.BackColor = System.Drawing.SystemColors.Control
		Me.CommandSelectSquadFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandSelectSquadFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandSelectSquadFile.Location = New System.Drawing.Point(296, 8)
		Me.CommandSelectSquadFile.Name = "CommandSelectSquadFile"
		Me.CommandSelectSquadFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandSelectSquadFile.Size = New System.Drawing.Size(129, 33)
		Me.CommandSelectSquadFile.TabIndex = 1
		Me.CommandSelectSquadFile.Text = "Open Squad File"
		Me.CommandSelectSquadFile.UseVisualStyleBackColor = False
		'
		'FormSquad
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(432, 428)
		Me.Controls.Add(Me.CommandEditSquadFile)
		Me.Controls.Add(Me.CommandNextAthlete)
		Me.Controls.Add(Me.CommandPreviousAthlete)
		Me.Controls.Add(Me.TextSearchSquad)
		Me.Controls.Add(Me.CommandSelectSquadFile)
		Me.Controls.Add(Me.ListAthletes)
		Me.Controls.Add(Me.LabelNumberOfAthleteSelected)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(8, 28)
		Me.MaximizeBox = False
		Me.MaximumSize = New System.Drawing.Size(448, 466)
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(448, 466)
		Me.Name = "FormSquad"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
		Me.Text = "Squad"
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
#End Region 
End Class
