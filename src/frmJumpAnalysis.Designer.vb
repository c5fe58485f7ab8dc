<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJumpAnalysis
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'This form is an MDI child.
        Me.MdiParent = My.Forms.MainForm
        My.Forms.MainForm.Show()
    End Sub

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
    Public WithEvents TextAvgContact As System.Windows.Forms.TextBox
    Public WithEvents TextJump As System.Windows.Forms.TextBox
    Public WithEvents CheckPercentageFeedback As System.Windows.Forms.CheckBox
    Public WithEvents OptionJumpHeight As System.Windows.Forms.RadioButton
    Public WithEvents OptionNoFeedback As System.Windows.Forms.RadioButton
    Public WithEvents TextTarget As System.Windows.Forms.TextBox
    Public WithEvents OptionRelPower As System.Windows.Forms.RadioButton
    Public WithEvents OptionAbsPower As System.Windows.Forms.RadioButton
    Public WithEvents OptionRatio As System.Windows.Forms.RadioButton
    Public WithEvents OptionContact As System.Windows.Forms.RadioButton
    Public WithEvents OptionFlight As System.Windows.Forms.RadioButton
    Public WithEvents LabelTarget As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents TextMaxFltCon As System.Windows.Forms.TextBox
    Public WithEvents TextMaxHeight As System.Windows.Forms.TextBox
    Public WithEvents txtAverageRelPower As System.Windows.Forms.TextBox
    Public WithEvents txtAverageAbsPower As System.Windows.Forms.TextBox
    Public WithEvents txtTotalWork As System.Windows.Forms.TextBox
    Public WithEvents cmdCopy As System.Windows.Forms.Button
    Public WithEvents TimerJump As System.Windows.Forms.Timer
    Public WithEvents cmdStart As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpAnalysis))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextAvgContact = New System.Windows.Forms.TextBox()
        Me.TextJump = New System.Windows.Forms.TextBox()
        Me.TextMaxFltCon = New System.Windows.Forms.TextBox()
        Me.TextMaxHeight = New System.Windows.Forms.TextBox()
        Me.txtAverageRelPower = New System.Windows.Forms.TextBox()
        Me.txtAverageAbsPower = New System.Windows.Forms.TextBox()
        Me.txtTotalWork = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.CheckPercentageFeedback = New System.Windows.Forms.CheckBox()
        Me.OptionJumpHeight = New System.Windows.Forms.RadioButton()
        Me.OptionNoFeedback = New System.Windows.Forms.RadioButton()
        Me.TextTarget = New System.Windows.Forms.TextBox()
        Me.OptionRelPower = New System.Windows.Forms.RadioButton()
        Me.OptionAbsPower = New System.Windows.Forms.RadioButton()
        Me.OptionRatio = New System.Windows.Forms.RadioButton()
        Me.OptionContact = New System.Windows.Forms.RadioButton()
        Me.OptionFlight = New System.Windows.Forms.RadioButton()
        Me.LabelTarget = New System.Windows.Forms.Label()
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.TimerJump = New System.Windows.Forms.Timer(Me.components)
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ListViewJumpAnalysis = New System.Windows.Forms.ListView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextAvgContact
        '
        Me.TextAvgContact.AcceptsReturn = True
        Me.TextAvgContact.BackColor = System.Drawing.SystemColors.Window
        Me.TextAvgContact.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextAvgContact.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextAvgContact.Location = New System.Drawing.Point(764, 46)
        Me.TextAvgContact.Margin = New System.Windows.Forms.Padding(6)
        Me.TextAvgContact.MaxLength = 0
        Me.TextAvgContact.Name = "TextAvgContact"
        Me.TextAvgContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextAvgContact.Size = New System.Drawing.Size(116, 31)
        Me.TextAvgContact.TabIndex = 26
        Me.TextAvgContact.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextAvgContact, "average contact time over the set of jumps in units of milliseconds")
        '
        'TextJump
        '
        Me.TextJump.AcceptsReturn = True
        Me.TextJump.BackColor = System.Drawing.SystemColors.Window
        Me.TextJump.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextJump.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextJump.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextJump.Location = New System.Drawing.Point(8, 38)
        Me.TextJump.Margin = New System.Windows.Forms.Padding(6)
        Me.TextJump.MaxLength = 0
        Me.TextJump.Name = "TextJump"
        Me.TextJump.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextJump.Size = New System.Drawing.Size(84, 28)
        Me.TextJump.TabIndex = 25
        Me.TextJump.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextJump, "number of jumps completed")
        '
        'TextMaxFltCon
        '
        Me.TextMaxFltCon.AcceptsReturn = True
        Me.TextMaxFltCon.BackColor = System.Drawing.SystemColors.Window
        Me.TextMaxFltCon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextMaxFltCon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextMaxFltCon.Location = New System.Drawing.Point(252, 46)
        Me.TextMaxFltCon.Margin = New System.Windows.Forms.Padding(6)
        Me.TextMaxFltCon.MaxLength = 0
        Me.TextMaxFltCon.Name = "TextMaxFltCon"
        Me.TextMaxFltCon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextMaxFltCon.Size = New System.Drawing.Size(116, 31)
        Me.TextMaxFltCon.TabIndex = 13
        Me.TextMaxFltCon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextMaxFltCon, "highest flight to contact ratio measured over set of jumps")
        '
        'TextMaxHeight
        '
        Me.TextMaxHeight.AcceptsReturn = True
        Me.TextMaxHeight.BackColor = System.Drawing.SystemColors.Window
        Me.TextMaxHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextMaxHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextMaxHeight.Location = New System.Drawing.Point(124, 46)
        Me.TextMaxHeight.Margin = New System.Windows.Forms.Padding(6)
        Me.TextMaxHeight.MaxLength = 0
        Me.TextMaxHeight.Name = "TextMaxHeight"
        Me.TextMaxHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextMaxHeight.Size = New System.Drawing.Size(116, 31)
        Me.TextMaxHeight.TabIndex = 11
        Me.TextMaxHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextMaxHeight, "highest jump in set measured in metres or inches")
        '
        'txtAverageRelPower
        '
        Me.txtAverageRelPower.AcceptsReturn = True
        Me.txtAverageRelPower.BackColor = System.Drawing.SystemColors.Window
        Me.txtAverageRelPower.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAverageRelPower.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAverageRelPower.Location = New System.Drawing.Point(636, 46)
        Me.txtAverageRelPower.Margin = New System.Windows.Forms.Padding(6)
        Me.txtAverageRelPower.MaxLength = 0
        Me.txtAverageRelPower.Name = "txtAverageRelPower"
        Me.txtAverageRelPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAverageRelPower.Size = New System.Drawing.Size(116, 31)
        Me.txtAverageRelPower.TabIndex = 9
        Me.txtAverageRelPower.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAverageRelPower, "average relative power output over the set of jumps in units of W/kg")
        '
        'txtAverageAbsPower
        '
        Me.txtAverageAbsPower.AcceptsReturn = True
        Me.txtAverageAbsPower.BackColor = System.Drawing.SystemColors.Window
        Me.txtAverageAbsPower.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAverageAbsPower.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAverageAbsPower.Location = New System.Drawing.Point(508, 46)
        Me.txtAverageAbsPower.Margin = New System.Windows.Forms.Padding(6)
        Me.txtAverageAbsPower.MaxLength = 0
        Me.txtAverageAbsPower.Name = "txtAverageAbsPower"
        Me.txtAverageAbsPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAverageAbsPower.Size = New System.Drawing.Size(116, 31)
        Me.txtAverageAbsPower.TabIndex = 8
        Me.txtAverageAbsPower.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtAverageAbsPower, "average absolute power output over the set of jumps in units of Watts")
        '
        'txtTotalWork
        '
        Me.txtTotalWork.AcceptsReturn = True
        Me.txtTotalWork.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalWork.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotalWork.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalWork.Location = New System.Drawing.Point(380, 46)
        Me.txtTotalWork.Margin = New System.Windows.Forms.Padding(6)
        Me.txtTotalWork.MaxLength = 0
        Me.txtTotalWork.Name = "txtTotalWork"
        Me.txtTotalWork.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotalWork.Size = New System.Drawing.Size(116, 31)
        Me.txtTotalWork.TabIndex = 6
        Me.txtTotalWork.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTotalWork, "total work completed over the set of jumps measured in joules")
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.CheckPercentageFeedback)
        Me.Frame1.Controls.Add(Me.OptionJumpHeight)
        Me.Frame1.Controls.Add(Me.OptionNoFeedback)
        Me.Frame1.Controls.Add(Me.TextTarget)
        Me.Frame1.Controls.Add(Me.OptionRelPower)
        Me.Frame1.Controls.Add(Me.OptionAbsPower)
        Me.Frame1.Controls.Add(Me.OptionRatio)
        Me.Frame1.Controls.Add(Me.OptionContact)
        Me.Frame1.Controls.Add(Me.OptionFlight)
        Me.Frame1.Controls.Add(Me.LabelTarget)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(944, 8)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(6)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(282, 563)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Feedback"
        '
        'CheckPercentageFeedback
        '
        Me.CheckPercentageFeedback.BackColor = System.Drawing.SystemColors.Control
        Me.CheckPercentageFeedback.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckPercentageFeedback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckPercentageFeedback.Location = New System.Drawing.Point(24, 140)
        Me.CheckPercentageFeedback.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckPercentageFeedback.Name = "CheckPercentageFeedback"
        Me.CheckPercentageFeedback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckPercentageFeedback.Size = New System.Drawing.Size(218, 33)
        Me.CheckPercentageFeedback.TabIndex = 29
        Me.CheckPercentageFeedback.Text = "% of target"
        Me.CheckPercentageFeedback.UseVisualStyleBackColor = False
        '
        'OptionJumpHeight
        '
        Me.OptionJumpHeight.BackColor = System.Drawing.SystemColors.Control
        Me.OptionJumpHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionJumpHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionJumpHeight.Location = New System.Drawing.Point(24, 402)
        Me.OptionJumpHeight.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionJumpHeight.Name = "OptionJumpHeight"
        Me.OptionJumpHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionJumpHeight.Size = New System.Drawing.Size(250, 40)
        Me.OptionJumpHeight.TabIndex = 28
        Me.OptionJumpHeight.TabStop = True
        Me.OptionJumpHeight.Text = "jump height"
        Me.OptionJumpHeight.UseVisualStyleBackColor = False
        '
        'OptionNoFeedback
        '
        Me.OptionNoFeedback.BackColor = System.Drawing.SystemColors.Control
        Me.OptionNoFeedback.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionNoFeedback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionNoFeedback.Location = New System.Drawing.Point(24, 187)
        Me.OptionNoFeedback.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionNoFeedback.Name = "OptionNoFeedback"
        Me.OptionNoFeedback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionNoFeedback.Size = New System.Drawing.Size(234, 40)
        Me.OptionNoFeedback.TabIndex = 23
        Me.OptionNoFeedback.TabStop = True
        Me.OptionNoFeedback.Text = "feedback OFF"
        Me.OptionNoFeedback.UseVisualStyleBackColor = False
        '
        'TextTarget
        '
        Me.TextTarget.AcceptsReturn = True
        Me.TextTarget.BackColor = System.Drawing.SystemColors.Window
        Me.TextTarget.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextTarget.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTarget.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextTarget.Location = New System.Drawing.Point(16, 77)
        Me.TextTarget.Margin = New System.Windows.Forms.Padding(6)
        Me.TextTarget.MaxLength = 0
        Me.TextTarget.Name = "TextTarget"
        Me.TextTarget.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextTarget.Size = New System.Drawing.Size(214, 28)
        Me.TextTarget.TabIndex = 22
        Me.TextTarget.Text = "0.0"
        Me.TextTarget.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OptionRelPower
        '
        Me.OptionRelPower.BackColor = System.Drawing.SystemColors.Control
        Me.OptionRelPower.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionRelPower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionRelPower.Location = New System.Drawing.Point(24, 508)
        Me.OptionRelPower.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionRelPower.Name = "OptionRelPower"
        Me.OptionRelPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionRelPower.Size = New System.Drawing.Size(250, 40)
        Me.OptionRelPower.TabIndex = 20
        Me.OptionRelPower.TabStop = True
        Me.OptionRelPower.Text = "relative power"
        Me.OptionRelPower.UseVisualStyleBackColor = False
        '
        'OptionAbsPower
        '
        Me.OptionAbsPower.BackColor = System.Drawing.SystemColors.Control
        Me.OptionAbsPower.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionAbsPower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionAbsPower.Location = New System.Drawing.Point(24, 454)
        Me.OptionAbsPower.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionAbsPower.Name = "OptionAbsPower"
        Me.OptionAbsPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionAbsPower.Size = New System.Drawing.Size(250, 40)
        Me.OptionAbsPower.TabIndex = 19
        Me.OptionAbsPower.TabStop = True
        Me.OptionAbsPower.Text = "absolute power"
        Me.OptionAbsPower.UseVisualStyleBackColor = False
        '
        'OptionRatio
        '
        Me.OptionRatio.BackColor = System.Drawing.SystemColors.Control
        Me.OptionRatio.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionRatio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionRatio.Location = New System.Drawing.Point(24, 348)
        Me.OptionRatio.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionRatio.Name = "OptionRatio"
        Me.OptionRatio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionRatio.Size = New System.Drawing.Size(250, 40)
        Me.OptionRatio.TabIndex = 18
        Me.OptionRatio.TabStop = True
        Me.OptionRatio.Text = "flight / contact"
        Me.OptionRatio.UseVisualStyleBackColor = False
        '
        'OptionContact
        '
        Me.OptionContact.BackColor = System.Drawing.SystemColors.Control
        Me.OptionContact.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionContact.Location = New System.Drawing.Point(24, 294)
        Me.OptionContact.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionContact.Name = "OptionContact"
        Me.OptionContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionContact.Size = New System.Drawing.Size(250, 40)
        Me.OptionContact.TabIndex = 17
        Me.OptionContact.TabStop = True
        Me.OptionContact.Text = "contact time"
        Me.OptionContact.UseVisualStyleBackColor = False
        '
        'OptionFlight
        '
        Me.OptionFlight.BackColor = System.Drawing.SystemColors.Control
        Me.OptionFlight.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionFlight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionFlight.Location = New System.Drawing.Point(24, 240)
        Me.OptionFlight.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionFlight.Name = "OptionFlight"
        Me.OptionFlight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionFlight.Size = New System.Drawing.Size(250, 40)
        Me.OptionFlight.TabIndex = 16
        Me.OptionFlight.TabStop = True
        Me.OptionFlight.Text = "flight time"
        Me.OptionFlight.UseVisualStyleBackColor = False
        '
        'LabelTarget
        '
        Me.LabelTarget.BackColor = System.Drawing.SystemColors.Control
        Me.LabelTarget.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTarget.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTarget.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelTarget.Location = New System.Drawing.Point(16, 31)
        Me.LabelTarget.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelTarget.Name = "LabelTarget"
        Me.LabelTarget.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTarget.Size = New System.Drawing.Size(210, 40)
        Me.LabelTarget.TabIndex = 21
        Me.LabelTarget.Text = "target"
        Me.LabelTarget.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Location = New System.Drawing.Point(594, 525)
        Me.cmdCopy.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy.Size = New System.Drawing.Size(162, 63)
        Me.cmdCopy.TabIndex = 2
        Me.cmdCopy.Text = "&Save Trial"
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'TimerJump
        '
        Me.TimerJump.Enabled = True
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(420, 525)
        Me.cmdStart.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStart.Size = New System.Drawing.Size(162, 63)
        Me.cmdStart.TabIndex = 1
        Me.cmdStart.Text = "&Start"
        Me.cmdStart.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(768, 525)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(162, 63)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "C&lose"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'ListViewJumpAnalysis
        '
        Me.ListViewJumpAnalysis.FullRowSelect = True
        Me.ListViewJumpAnalysis.GridLines = True
        Me.ListViewJumpAnalysis.Location = New System.Drawing.Point(12, 113)
        Me.ListViewJumpAnalysis.Margin = New System.Windows.Forms.Padding(6)
        Me.ListViewJumpAnalysis.Name = "ListViewJumpAnalysis"
        Me.ListViewJumpAnalysis.Size = New System.Drawing.Size(912, 396)
        Me.ListViewJumpAnalysis.TabIndex = 28
        Me.ListViewJumpAnalysis.UseCompatibleStateImageBehavior = False
        Me.ListViewJumpAnalysis.View = System.Windows.Forms.View.Details
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(132, 12)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 25)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Max Height"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(254, 12)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 25)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Max FltCon"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(380, 10)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 25)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Total Work"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(512, 12)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 25)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Abs Power"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(640, 10)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 25)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Rel Power"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(768, 12)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 25)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Avg Contact"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 4)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 25)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "JUMP #"
        '
        'frmJumpAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1224, 587)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ListViewJumpAnalysis)
        Me.Controls.Add(Me.TextAvgContact)
        Me.Controls.Add(Me.TextJump)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.TextMaxFltCon)
        Me.Controls.Add(Me.TextMaxHeight)
        Me.Controls.Add(Me.txtAverageRelPower)
        Me.Controls.Add(Me.txtAverageAbsPower)
        Me.Controls.Add(Me.txtTotalWork)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdClose)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximumSize = New System.Drawing.Size(1244, 630)
        Me.MinimumSize = New System.Drawing.Size(1244, 630)
        Me.Name = "frmJumpAnalysis"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Jump Analysis"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListViewJumpAnalysis As System.Windows.Forms.ListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
