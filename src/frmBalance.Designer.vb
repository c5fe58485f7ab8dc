<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBalance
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
    Public WithEvents cmdProcessFalse As System.Windows.Forms.Button
    Public WithEvents cmdCopy As System.Windows.Forms.Button
    Public WithEvents TimerBalance As System.Windows.Forms.Timer
    Public WithEvents cmdStart As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents lblRatio As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblTotalOFF As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblTotalON As System.Windows.Forms.Label
    Public WithEvents lblFrequency As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblContacts As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalance))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblRatio = New System.Windows.Forms.Label
        Me.lblTotalOFF = New System.Windows.Forms.Label
        Me.lblTotalON = New System.Windows.Forms.Label
        Me.lblFrequency = New System.Windows.Forms.Label
        Me.lblContacts = New System.Windows.Forms.Label
        Me.cmdProcessFalse = New System.Windows.Forms.Button
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.TimerBalance = New System.Windows.Forms.Timer(Me.components)
        Me.cmdStart = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblRatio
        '
        Me.lblRatio.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblRatio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRatio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRatio.Location = New System.Drawing.Point(203, 208)
        Me.lblRatio.Name = "lblRatio"
        Me.lblRatio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRatio.Size = New System.Drawing.Size(73, 33)
        Me.lblRatio.TabIndex = 12
        Me.lblRatio.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblRatio, "ratio of total time balanced to total time off balance")
        '
        'lblTotalOFF
        '
        Me.lblTotalOFF.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblTotalOFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalOFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalOFF.Location = New System.Drawing.Point(203, 160)
        Me.lblTotalOFF.Name = "lblTotalOFF"
        Me.lblTotalOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalOFF.Size = New System.Drawing.Size(73, 33)
        Me.lblTotalOFF.TabIndex = 9
        Me.lblTotalOFF.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblTotalOFF, "total time that the switch contacts were open (OFF)")
        '
        'lblTotalON
        '
        Me.lblTotalON.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblTotalON.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalON.Location = New System.Drawing.Point(203, 112)
        Me.lblTotalON.Name = "lblTotalON"
        Me.lblTotalON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalON.Size = New System.Drawing.Size(73, 33)
        Me.lblTotalON.TabIndex = 7
        Me.lblTotalON.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblTotalON, "total time that the switch contacts were closed (ON)")
        '
        'lblFrequency
        '
        Me.lblFrequency.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblFrequency.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFrequency.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFrequency.Location = New System.Drawing.Point(203, 64)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFrequency.Size = New System.Drawing.Size(73, 33)
        Me.lblFrequency.TabIndex = 5
        Me.lblFrequency.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblFrequency, "average frequency of contacts measured in counts/second (Hertz)")
        '
        'lblContacts
        '
        Me.lblContacts.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblContacts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblContacts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContacts.Location = New System.Drawing.Point(203, 16)
        Me.lblContacts.Name = "lblContacts"
        Me.lblContacts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContacts.Size = New System.Drawing.Size(73, 33)
        Me.lblContacts.TabIndex = 3
        Me.lblContacts.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblContacts, "total number of contacts over time period")
        '
        'cmdProcessFalse
        '
        Me.cmdProcessFalse.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessFalse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProcessFalse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessFalse.Location = New System.Drawing.Point(91, 256)
        Me.cmdProcessFalse.Name = "cmdProcessFalse"
        Me.cmdProcessFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdProcessFalse.Size = New System.Drawing.Size(81, 33)
        Me.cmdProcessFalse.TabIndex = 13
        Me.cmdProcessFalse.Text = "Process False"
        Me.cmdProcessFalse.UseVisualStyleBackColor = False
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Location = New System.Drawing.Point(178, 256)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy.Size = New System.Drawing.Size(81, 33)
        Me.cmdCopy.TabIndex = 6
        Me.cmdCopy.Text = "S&ave Trial"
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'TimerBalance
        '
        Me.TimerBalance.Interval = 20
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(4, 256)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStart.Size = New System.Drawing.Size(81, 33)
        Me.cmdStart.TabIndex = 1
        Me.cmdStart.Text = "&Start"
        Me.cmdStart.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(264, 256)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(81, 33)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "C&lose"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(43, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(153, 25)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Balance ratio"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(43, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(153, 25)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Balanced time"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(43, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(153, 25)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "OFF Balance time"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(43, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(153, 25)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "frequency per second"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(51, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(145, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "number of contacts"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmBalance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(346, 300)
        Me.Controls.Add(Me.cmdProcessFalse)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblRatio)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblTotalOFF)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTotalON)
        Me.Controls.Add(Me.lblFrequency)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblContacts)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmBalance"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Balance and Stability"
        Me.ResumeLayout(False)

    End Sub
End Class
