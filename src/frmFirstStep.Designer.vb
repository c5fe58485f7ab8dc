<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmFirstStep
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
    Public WithEvents TimerFSQ As System.Windows.Forms.Timer
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents cmdStop As System.Windows.Forms.Button
    Public WithEvents cmdStart As System.Windows.Forms.Button
    Public WithEvents cmdCopyResults As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents lblBest2ndTime As System.Windows.Forms.Label
    Public WithEvents lblAverage2ndTime As System.Windows.Forms.Label
    Public WithEvents lblAverageFirstStep As System.Windows.Forms.Label
    Public WithEvents lblBestFirstStep As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents ListViewFirstStep As System.Windows.Forms.ListView
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstStep))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.TimerFSQ = New System.Windows.Forms.Timer(components)
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmdCopyResults = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblBest2ndTime = New System.Windows.Forms.Label()
        Me.lblAverage2ndTime = New System.Windows.Forms.Label()
        Me.lblAverageFirstStep = New System.Windows.Forms.Label()
        Me.lblBestFirstStep = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListViewFirstStep = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'TimerFSQ
        '
        Me.TimerFSQ.Interval = 200
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(252, 16)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(65, 33)
        Me.cmdReset.TabIndex = 5
        Me.cmdReset.Text = "&Reset"
        Me.cmdReset.UseVisualStyleBackColor = False
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStop.Location = New System.Drawing.Point(108, 16)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStop.Size = New System.Drawing.Size(65, 33)
        Me.cmdStop.TabIndex = 4
        Me.cmdStop.Text = "S&top"
        Me.cmdStop.UseVisualStyleBackColor = False
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(36, 16)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStart.Size = New System.Drawing.Size(65, 33)
        Me.cmdStart.TabIndex = 3
        Me.cmdStart.Text = "&Start"
        Me.cmdStart.UseVisualStyleBackColor = False
        '
        'cmdCopyResults
        '
        Me.cmdCopyResults.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopyResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopyResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopyResults.Location = New System.Drawing.Point(180, 16)
        Me.cmdCopyResults.Name = "cmdCopyResults"
        Me.cmdCopyResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopyResults.Size = New System.Drawing.Size(65, 33)
        Me.cmdCopyResults.TabIndex = 2
        Me.cmdCopyResults.Text = "&Save Trial"
        Me.cmdCopyResults.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(324, 16)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(65, 33)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "C&lose"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'lblBest2ndTime
        '
        Me.lblBest2ndTime.BackColor = System.Drawing.Color.White
        Me.lblBest2ndTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBest2ndTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBest2ndTime.Font = New System.Drawing.Font("Arial", 22.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBest2ndTime.ForeColor = System.Drawing.Color.Blue
        Me.lblBest2ndTime.Location = New System.Drawing.Point(232, 136)
        Me.lblBest2ndTime.Name = "lblBest2ndTime"
        Me.lblBest2ndTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBest2ndTime.Size = New System.Drawing.Size(177, 33)
        Me.lblBest2ndTime.TabIndex = 13
        Me.lblBest2ndTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAverage2ndTime
        '
        Me.lblAverage2ndTime.BackColor = System.Drawing.Color.White
        Me.lblAverage2ndTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAverage2ndTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAverage2ndTime.Font = New System.Drawing.Font("Arial", 22.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAverage2ndTime.ForeColor = System.Drawing.Color.Blue
        Me.lblAverage2ndTime.Location = New System.Drawing.Point(16, 136)
        Me.lblAverage2ndTime.Name = "lblAverage2ndTime"
        Me.lblAverage2ndTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAverage2ndTime.Size = New System.Drawing.Size(177, 33)
        Me.lblAverage2ndTime.TabIndex = 10
        Me.lblAverage2ndTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAverageFirstStep
        '
        Me.lblAverageFirstStep.BackColor = System.Drawing.Color.White
        Me.lblAverageFirstStep.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAverageFirstStep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAverageFirstStep.Font = New System.Drawing.Font("Arial", 22.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAverageFirstStep.ForeColor = System.Drawing.Color.Blue
        Me.lblAverageFirstStep.Location = New System.Drawing.Point(16, 80)
        Me.lblAverageFirstStep.Name = "lblAverageFirstStep"
        Me.lblAverageFirstStep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAverageFirstStep.Size = New System.Drawing.Size(177, 33)
        Me.lblAverageFirstStep.TabIndex = 9
        Me.lblAverageFirstStep.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBestFirstStep
        '
        Me.lblBestFirstStep.BackColor = System.Drawing.Color.White
        Me.lblBestFirstStep.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBestFirstStep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBestFirstStep.Font = New System.Drawing.Font("Arial", 22.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBestFirstStep.ForeColor = System.Drawing.Color.Blue
        Me.lblBestFirstStep.Location = New System.Drawing.Point(232, 80)
        Me.lblBestFirstStep.Name = "lblBestFirstStep"
        Me.lblBestFirstStep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBestFirstStep.Size = New System.Drawing.Size(177, 33)
        Me.lblBestFirstStep.TabIndex = 6
        Me.lblBestFirstStep.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(232, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(153, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Best First Step Time"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(153, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Average Second Time"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(129, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Average First Step Time"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(232, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(153, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Best Second Time"
        '
        'ListViewFirstStep
        '
        Me.ListViewFirstStep.FullRowSelect = True
        Me.ListViewFirstStep.GridLines = True
        Me.ListViewFirstStep.Location = New System.Drawing.Point(4, 176)
        Me.ListViewFirstStep.Name = "ListViewFirstStep"
        Me.ListViewFirstStep.Size = New System.Drawing.Size(404, 231)
        Me.ListViewFirstStep.TabIndex = 14
        Me.ListViewFirstStep.UseCompatibleStateImageBehavior = False
        Me.ListViewFirstStep.View = System.Windows.Forms.View.Details
        '
        'frmFirstStep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(414, 412)
        Me.Controls.Add(Me.ListViewFirstStep)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdCopyResults)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblBest2ndTime)
        Me.Controls.Add(Me.lblAverage2ndTime)
        Me.Controls.Add(Me.lblAverageFirstStep)
        Me.Controls.Add(Me.lblBestFirstStep)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(430, 450)
        Me.MinimizeBox = False
        Me.Name = "frmFirstStep"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "First Step Quickness"
        Me.ResumeLayout(False)

    End Sub
End Class
