<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmBoxTest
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
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCopy As System.Windows.Forms.Button
    Public WithEvents TimerBoxTest As System.Windows.Forms.Timer
    Public WithEvents cmdStart As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblPeakPower As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblAvgPower As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblTotalWork As System.Windows.Forms.Label
    Public WithEvents lblContacts As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBoxTest))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPeakPower = New System.Windows.Forms.Label
        Me.lblAvgPower = New System.Windows.Forms.Label
        Me.lblTotalWork = New System.Windows.Forms.Label
        Me.lblContacts = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label80to90 = New System.Windows.Forms.Label
        Me.Label70to80 = New System.Windows.Forms.Label
        Me.Label60to70 = New System.Windows.Forms.Label
        Me.Label50to60 = New System.Windows.Forms.Label
        Me.Label40to50 = New System.Windows.Forms.Label
        Me.Label30to40 = New System.Windows.Forms.Label
        Me.Label20to30 = New System.Windows.Forms.Label
        Me.Label10to20 = New System.Windows.Forms.Label
        Me.Label0to10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.TimerBoxTest = New System.Windows.Forms.Timer(Me.components)
        Me.cmdStart = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPeakPower
        '
        Me.lblPeakPower.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblPeakPower.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPeakPower.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeakPower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeakPower.Location = New System.Drawing.Point(200, 136)
        Me.lblPeakPower.Name = "lblPeakPower"
        Me.lblPeakPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPeakPower.Size = New System.Drawing.Size(121, 33)
        Me.lblPeakPower.TabIndex = 28
        Me.lblPeakPower.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblPeakPower, "highest power output (W) in any given 10 second segment")
        '
        'lblAvgPower
        '
        Me.lblAvgPower.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblAvgPower.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAvgPower.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvgPower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAvgPower.Location = New System.Drawing.Point(200, 96)
        Me.lblAvgPower.Name = "lblAvgPower"
        Me.lblAvgPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAvgPower.Size = New System.Drawing.Size(121, 33)
        Me.lblAvgPower.TabIndex = 26
        Me.lblAvgPower.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblAvgPower, "average power output (W) over the duration of the test")
        '
        'lblTotalWork
        '
        Me.lblTotalWork.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblTotalWork.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalWork.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalWork.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalWork.Location = New System.Drawing.Point(200, 56)
        Me.lblTotalWork.Name = "lblTotalWork"
        Me.lblTotalWork.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalWork.Size = New System.Drawing.Size(121, 33)
        Me.lblTotalWork.TabIndex = 24
        Me.lblTotalWork.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblTotalWork, "total work done (kJ) over the duration of the test")
        '
        'lblContacts
        '
        Me.lblContacts.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblContacts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblContacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContacts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContacts.Location = New System.Drawing.Point(200, 16)
        Me.lblContacts.Name = "lblContacts"
        Me.lblContacts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContacts.Size = New System.Drawing.Size(121, 33)
        Me.lblContacts.TabIndex = 3
        Me.lblContacts.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblContacts, "total number of repetitions completed during test")
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label80to90)
        Me.Frame1.Controls.Add(Me.Label70to80)
        Me.Frame1.Controls.Add(Me.Label60to70)
        Me.Frame1.Controls.Add(Me.Label50to60)
        Me.Frame1.Controls.Add(Me.Label40to50)
        Me.Frame1.Controls.Add(Me.Label30to40)
        Me.Frame1.Controls.Add(Me.Label20to30)
        Me.Frame1.Controls.Add(Me.Label10to20)
        Me.Frame1.Controls.Add(Me.Label0to10)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 192)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(313, 185)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "10 second segments"
        '
        'Label80to90
        '
        Me.Label80to90.BackColor = System.Drawing.Color.White
        Me.Label80to90.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80to90.Location = New System.Drawing.Point(232, 114)
        Me.Label80to90.Name = "Label80to90"
        Me.Label80to90.Size = New System.Drawing.Size(71, 23)
        Me.Label80to90.TabIndex = 41
        Me.Label80to90.Text = "0"
        Me.Label80to90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label70to80
        '
        Me.Label70to80.BackColor = System.Drawing.Color.White
        Me.Label70to80.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70to80.Location = New System.Drawing.Point(232, 82)
        Me.Label70to80.Name = "Label70to80"
        Me.Label70to80.Size = New System.Drawing.Size(71, 23)
        Me.Label70to80.TabIndex = 40
        Me.Label70to80.Text = "0"
        Me.Label70to80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60to70
        '
        Me.Label60to70.BackColor = System.Drawing.Color.White
        Me.Label60to70.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60to70.Location = New System.Drawing.Point(232, 50)
        Me.Label60to70.Name = "Label60to70"
        Me.Label60to70.Size = New System.Drawing.Size(71, 23)
        Me.Label60to70.TabIndex = 39
        Me.Label60to70.Text = "0"
        Me.Label60to70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50to60
        '
        Me.Label50to60.BackColor = System.Drawing.Color.White
        Me.Label50to60.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50to60.Location = New System.Drawing.Point(232, 18)
        Me.Label50to60.Name = "Label50to60"
        Me.Label50to60.Size = New System.Drawing.Size(71, 23)
        Me.Label50to60.TabIndex = 38
        Me.Label50to60.Text = "0"
        Me.Label50to60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40to50
        '
        Me.Label40to50.BackColor = System.Drawing.Color.White
        Me.Label40to50.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40to50.Location = New System.Drawing.Point(84, 146)
        Me.Label40to50.Name = "Label40to50"
        Me.Label40to50.Size = New System.Drawing.Size(71, 23)
        Me.Label40to50.TabIndex = 37
        Me.Label40to50.Text = "0"
        Me.Label40to50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30to40
        '
        Me.Label30to40.BackColor = System.Drawing.Color.White
        Me.Label30to40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30to40.Location = New System.Drawing.Point(84, 114)
        Me.Label30to40.Name = "Label30to40"
        Me.Label30to40.Size = New System.Drawing.Size(71, 23)
        Me.Label30to40.TabIndex = 36
        Me.Label30to40.Text = "0"
        Me.Label30to40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20to30
        '
        Me.Label20to30.BackColor = System.Drawing.Color.White
        Me.Label20to30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20to30.Location = New System.Drawing.Point(84, 82)
        Me.Label20to30.Name = "Label20to30"
        Me.Label20to30.Size = New System.Drawing.Size(71, 23)
        Me.Label20to30.TabIndex = 35
        Me.Label20to30.Text = "0"
        Me.Label20to30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10to20
        '
        Me.Label10to20.BackColor = System.Drawing.Color.White
        Me.Label10to20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10to20.Location = New System.Drawing.Point(84, 50)
        Me.Label10to20.Name = "Label10to20"
        Me.Label10to20.Size = New System.Drawing.Size(71, 23)
        Me.Label10to20.TabIndex = 34
        Me.Label10to20.Text = "0"
        Me.Label10to20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label0to10
        '
        Me.Label0to10.BackColor = System.Drawing.Color.White
        Me.Label0to10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0to10.Location = New System.Drawing.Point(84, 18)
        Me.Label0to10.Name = "Label0to10"
        Me.Label0to10.Size = New System.Drawing.Size(71, 23)
        Me.Label0to10.TabIndex = 33
        Me.Label0to10.Text = "0"
        Me.Label0to10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(192, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "80-90"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(192, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "70-80"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(192, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "60-70"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(192, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "50-60"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(39, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "40-50"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "30-40"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(39, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "20-30"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "10-20"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "0-10"
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Location = New System.Drawing.Point(123, 384)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy.Size = New System.Drawing.Size(81, 33)
        Me.cmdCopy.TabIndex = 4
        Me.cmdCopy.Text = "&Save Trial"
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'TimerBoxTest
        '
        Me.TimerBoxTest.Enabled = True
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(35, 384)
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
        Me.cmdClose.Location = New System.Drawing.Point(211, 384)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(81, 33)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "C&lose"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(48, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(145, 25)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "peak power (W)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(48, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(145, 25)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "average power (W)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(48, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(145, 25)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "total work done (kJ)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(48, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(145, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "total reps completed"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmBoxTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(331, 423)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblPeakPower)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblAvgPower)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTotalWork)
        Me.Controls.Add(Me.lblContacts)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(347, 461)
        Me.MinimizeBox = False
        Me.Name = "frmBoxTest"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "90 Second Box Test"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label80to90 As System.Windows.Forms.Label
    Friend WithEvents Label60to70 As System.Windows.Forms.Label
    Friend WithEvents Label50to60 As System.Windows.Forms.Label
    Friend WithEvents Label40to50 As System.Windows.Forms.Label
    Friend WithEvents Label30to40 As System.Windows.Forms.Label
    Friend WithEvents Label20to30 As System.Windows.Forms.Label
    Friend WithEvents Label10to20 As System.Windows.Forms.Label
    Friend WithEvents Label0to10 As System.Windows.Forms.Label
    Friend WithEvents Label70to80 As System.Windows.Forms.Label
End Class
