<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSwitchStatus
    Inherits System.Windows.Forms.Form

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
    Public WithEvents TimerStatus As System.Windows.Forms.Timer
    Public WithEvents lblSwitch4Status As System.Windows.Forms.Label
    Public WithEvents lblSwitch3Status As System.Windows.Forms.Label
    Public WithEvents lblSwitch2Status As System.Windows.Forms.Label
    Public WithEvents lblSwitch1Status As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSwitchStatus))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerStatus = New System.Windows.Forms.Timer(Me.components)
        Me.lblSwitch4Status = New System.Windows.Forms.Label
        Me.lblSwitch3Status = New System.Windows.Forms.Label
        Me.lblSwitch2Status = New System.Windows.Forms.Label
        Me.lblSwitch1Status = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TimerStatus
        '
        Me.TimerStatus.Enabled = True
        '
        'lblSwitch4Status
        '
        Me.lblSwitch4Status.BackColor = System.Drawing.Color.White
        Me.lblSwitch4Status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSwitch4Status.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSwitch4Status.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSwitch4Status.Location = New System.Drawing.Point(112, 104)
        Me.lblSwitch4Status.Name = "lblSwitch4Status"
        Me.lblSwitch4Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSwitch4Status.Size = New System.Drawing.Size(81, 17)
        Me.lblSwitch4Status.TabIndex = 7
        Me.lblSwitch4Status.Text = "OPEN"
        '
        'lblSwitch3Status
        '
        Me.lblSwitch3Status.BackColor = System.Drawing.Color.White
        Me.lblSwitch3Status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSwitch3Status.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSwitch3Status.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSwitch3Status.Location = New System.Drawing.Point(112, 72)
        Me.lblSwitch3Status.Name = "lblSwitch3Status"
        Me.lblSwitch3Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSwitch3Status.Size = New System.Drawing.Size(81, 17)
        Me.lblSwitch3Status.TabIndex = 6
        Me.lblSwitch3Status.Text = "OPEN"
        '
        'lblSwitch2Status
        '
        Me.lblSwitch2Status.BackColor = System.Drawing.Color.White
        Me.lblSwitch2Status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSwitch2Status.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSwitch2Status.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSwitch2Status.Location = New System.Drawing.Point(112, 40)
        Me.lblSwitch2Status.Name = "lblSwitch2Status"
        Me.lblSwitch2Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSwitch2Status.Size = New System.Drawing.Size(81, 17)
        Me.lblSwitch2Status.TabIndex = 5
        Me.lblSwitch2Status.Text = "OPEN"
        '
        'lblSwitch1Status
        '
        Me.lblSwitch1Status.BackColor = System.Drawing.Color.White
        Me.lblSwitch1Status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSwitch1Status.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSwitch1Status.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSwitch1Status.Location = New System.Drawing.Point(112, 8)
        Me.lblSwitch1Status.Name = "lblSwitch1Status"
        Me.lblSwitch1Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSwitch1Status.Size = New System.Drawing.Size(81, 17)
        Me.lblSwitch1Status.TabIndex = 4
        Me.lblSwitch1Status.Text = "OPEN"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(97, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Switch Two is "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(97, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Switch Three is "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(97, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Switch Four is "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(97, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Switch One is "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmSwitchStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.ClientSize = New System.Drawing.Size(202, 129)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSwitch4Status)
        Me.Controls.Add(Me.lblSwitch3Status)
        Me.Controls.Add(Me.lblSwitch2Status)
        Me.Controls.Add(Me.lblSwitch1Status)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(-1, 18)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(208, 157)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(208, 157)
        Me.Name = "frmSwitchStatus"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Switch Status Monitor"
        Me.ResumeLayout(False)

    End Sub

End Class
