<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents fraSample4 As System.Windows.Forms.GroupBox
	Public WithEvents _picOptions_3 As System.Windows.Forms.Panel
	Public WithEvents fraSample3 As System.Windows.Forms.GroupBox
	Public WithEvents _picOptions_2 As System.Windows.Forms.Panel
	Public WithEvents fraSample2 As System.Windows.Forms.GroupBox
	Public WithEvents _picOptions_1 As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.txtBoxTestDuration = New System.Windows.Forms.TextBox
Me.txtBoxHeight = New System.Windows.Forms.TextBox
Me.OptionXBee = New System.Windows.Forms.RadioButton
Me.OptionBlueTooth = New System.Windows.Forms.RadioButton
Me.CheckShowSetup = New System.Windows.Forms.CheckBox
Me.chkOutputExcel = New System.Windows.Forms.CheckBox
Me.optUSBInput = New System.Windows.Forms.RadioButton
Me.optSerial = New System.Windows.Forms.RadioButton
Me.txtTargetTime = New System.Windows.Forms.TextBox
Me.txtTargetNumber = New System.Windows.Forms.TextBox
Me.optLongestON = New System.Windows.Forms.RadioButton
Me.optSecondON = New System.Windows.Forms.RadioButton
Me.optAverage = New System.Windows.Forms.RadioButton
Me.chkFalseProcessON = New System.Windows.Forms.CheckBox
Me.txtFalseSignalDelay = New System.Windows.Forms.TextBox
Me.optFirstON = New System.Windows.Forms.RadioButton
Me.optSkipFalse = New System.Windows.Forms.RadioButton
Me.txtIDDelay = New System.Windows.Forms.TextBox
Me.TextBoxComportManualEntry = New System.Windows.Forms.TextBox
Me.cmdOK = New System.Windows.Forms.Button
Me._picOptions_3 = New System.Windows.Forms.Panel
Me.fraSample4 = New System.Windows.Forms.GroupBox
Me._picOptions_2 = New System.Windows.Forms.Panel
Me.fraSample3 = New System.Windows.Forms.GroupBox
Me._picOptions_1 = New System.Windows.Forms.Panel
Me.fraSample2 = New System.Windows.Forms.GroupBox
Me.TabControl1 = New System.Windows.Forms.TabControl
Me.TabPageGeneral = New System.Windows.Forms.TabPage
Me.ListBoxBaudRate = New System.Windows.Forms.ListBox
Me.ListBoxCommPort = New System.Windows.Forms.ListBox
Me.chkGateSound = New System.Windows.Forms.CheckBox
Me.chkSoundTestEnd = New System.Windows.Forms.CheckBox
Me.Frame4 = New System.Windows.Forms.GroupBox
Me.optMetres = New System.Windows.Forms.RadioButton
Me.optInches = New System.Windows.Forms.RadioButton
Me.Label10 = New System.Windows.Forms.Label
Me.Label9 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label3 = New System.Windows.Forms.Label
Me.TabPageFalseProcess = New System.Windows.Forms.TabPage
Me.Label5 = New System.Windows.Forms.Label
Me.Label6 = New System.Windows.Forms.Label
Me.TabPageFirstStep = New System.Windows.Forms.TabPage
Me.chkRight = New System.Windows.Forms.CheckBox
Me.chkLeft = New System.Windows.Forms.CheckBox
Me.chkBackward = New System.Windows.Forms.CheckBox
Me.chkForeward = New System.Windows.Forms.CheckBox
Me.TabPageDirector = New System.Windows.Forms.TabPage
Me.chkIDfore = New System.Windows.Forms.CheckBox
Me.chkIDback = New System.Windows.Forms.CheckBox
Me.chkIDleft = New System.Windows.Forms.CheckBox
Me.chkIDright = New System.Windows.Forms.CheckBox
Me.Label8 = New System.Windows.Forms.Label
Me.TabPageBoxTest = New System.Windows.Forms.TabPage
Me._Frame1_3 = New System.Windows.Forms.GroupBox
Me.Label4 = New System.Windows.Forms.Label
Me.Label7 = New System.Windows.Forms.Label
Me.TabControl1.SuspendLayout()
Me.TabPageGeneral.SuspendLayout()
Me.Frame4.SuspendLayout()
Me.TabPageFalseProcess.SuspendLayout()
Me.TabPageFirstStep.SuspendLayout()
Me.TabPageDirector.SuspendLayout()
Me.TabPageBoxTest.SuspendLayout()
Me._Frame1_3.SuspendLayout()
Me.SuspendLayout()
'
'txtBoxTestDuration
'
Me.txtBoxTestDuration.AcceptsReturn = True
Me.txtBoxTestDuration.BackColor = System.Drawing.SystemColors.Window
Me.txtBoxTestDuration.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtBoxTestDuration.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtBoxTestDuration.Location = New System.Drawing.Point(136, 120)
Me.txtBoxTestDuration.MaxLength = 0
Me.txtBoxTestDuration.Name = "txtBoxTestDuration"
Me.txtBoxTestDuration.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtBoxTestDuration.Size = New System.Drawing.Size(89, 20)
Me.txtBoxTestDuration.TabIndex = 36
Me.ToolTip1.SetToolTip(Me.txtBoxTestDuration, "Enter the duration of the Box test in seconds")
'
'txtBoxHeight
'
Me.txtBoxHeight.AcceptsReturn = True
Me.txtBoxHeight.BackColor = System.Drawing.SystemColors.Window
Me.txtBoxHeight.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtBoxHeight.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtBoxHeight.Location = New System.Drawing.Point(136, 64)
Me.txtBoxHeight.MaxLength = 0
Me.txtBoxHeight.Name = "txtBoxHeight"
Me.txtBoxHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtBoxHeight.Size = New System.Drawing.Size(89, 20)
Me.txtBoxHeight.TabIndex = 34
Me.ToolTip1.SetToolTip(Me.txtBoxHeight, "Enter the height of the box in meters")
'
'OptionXBee
'
Me.OptionXBee.BackColor = System.Drawing.SystemColors.Control
Me.OptionXBee.Cursor = System.Windows.Forms.Cursors.Default
Me.OptionXBee.ForeColor = System.Drawing.SystemColors.ControlText
Me.OptionXBee.Location = New System.Drawing.Point(290, 69)
Me.OptionXBee.Name = "OptionXBee"
Me.OptionXBee.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.OptionXBee.Size = New System.Drawing.Size(125, 27)
Me.OptionXBee.TabIndex = 70
Me.OptionXBee.TabStop = True
Me.OptionXBee.Text = "XBee Wireless"
Me.ToolTip1.SetToolTip(Me.OptionXBee, "select if using XBee wireless interface")
Me.OptionXBee.UseVisualStyleBackColor = False
'
'OptionBlueTooth
'
Me.OptionBlueTooth.BackColor = System.Drawing.SystemColors.Control
Me.OptionBlueTooth.Checked = True
Me.OptionBlueTooth.Cursor = System.Windows.Forms.Cursors.Default
Me.OptionBlueTooth.ForeColor = System.Drawing.SystemColors.ControlText
Me.OptionBlueTooth.Location = New System.Drawing.Point(290, 46)
Me.OptionBlueTooth.Name = "OptionBlueTooth"
Me.OptionBlueTooth.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.OptionBlueTooth.Size = New System.Drawing.Size(157, 23)
Me.OptionBlueTooth.TabIndex = 71
Me.OptionBlueTooth.TabStop = True
Me.OptionBlueTooth.Text = "BlueTooth Wireless"
Me.ToolTip1.SetToolTip(Me.OptionBlueTooth, "select if using XBee wireless interface")
Me.OptionBlueTooth.UseVisualStyleBackColor = False
'
'CheckShowSetup
'
Me.CheckShowSetup.BackColor = System.Drawing.SystemColors.Control
Me.CheckShowSetup.Cursor = System.Windows.Forms.Cursors.Default
Me.CheckShowSetup.ForeColor = System.Drawing.SystemColors.ControlText
Me.CheckShowSetup.Location = New System.Drawing.Point(54, 218)
Me.CheckShowSetup.Name = "CheckShowSetup"
Me.CheckShowSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CheckShowSetup.Size = New System.Drawing.Size(197, 17)
Me.CheckShowSetup.TabIndex = 69
Me.CheckShowSetup.Text = "show setup screen at startup"
Me.ToolTip1.SetToolTip(Me.CheckShowSetup, "Check this option to display the setup screen at startup")
Me.CheckShowSetup.UseVisualStyleBackColor = False
'
'chkOutputExcel
'
Me.chkOutputExcel.BackColor = System.Drawing.SystemColors.Control
Me.chkOutputExcel.Cursor = System.Windows.Forms.Cursors.Default
Me.chkOutputExcel.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkOutputExcel.Location = New System.Drawing.Point(54, 194)
Me.chkOutputExcel.Name = "chkOutputExcel"
Me.chkOutputExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkOutputExcel.Size = New System.Drawing.Size(129, 17)
Me.chkOutputExcel.TabIndex = 68
Me.chkOutputExcel.Text = "output to Excel "
Me.ToolTip1.SetToolTip(Me.chkOutputExcel, "Check this option to send results of tests to Excel spreadsheet when slick the Sa" & _
        "ve button")
Me.chkOutputExcel.UseVisualStyleBackColor = False
'
'optUSBInput
'
Me.optUSBInput.BackColor = System.Drawing.SystemColors.Control
Me.optUSBInput.Cursor = System.Windows.Forms.Cursors.Default
Me.optUSBInput.ForeColor = System.Drawing.SystemColors.ControlText
Me.optUSBInput.Location = New System.Drawing.Point(290, 6)
Me.optUSBInput.Name = "optUSBInput"
Me.optUSBInput.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optUSBInput.Size = New System.Drawing.Size(125, 19)
Me.optUSBInput.TabIndex = 65
Me.optUSBInput.TabStop = True
Me.optUSBInput.Text = "XPV6+"
Me.ToolTip1.SetToolTip(Me.optUSBInput, "input times by XPV6+ connected to USB port")
Me.optUSBInput.UseVisualStyleBackColor = False
'
'optSerial
'
Me.optSerial.BackColor = System.Drawing.SystemColors.Control
Me.optSerial.Cursor = System.Windows.Forms.Cursors.Default
Me.optSerial.ForeColor = System.Drawing.SystemColors.ControlText
Me.optSerial.Location = New System.Drawing.Point(290, 25)
Me.optSerial.Name = "optSerial"
Me.optSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optSerial.Size = New System.Drawing.Size(125, 21)
Me.optSerial.TabIndex = 64
Me.optSerial.TabStop = True
Me.optSerial.Text = "XPV4 or XPV6"
Me.ToolTip1.SetToolTip(Me.optSerial, "select for time input from serial interface box - XPV4 or XPV6 ")
Me.optSerial.UseVisualStyleBackColor = False
'
'txtTargetTime
'
Me.txtTargetTime.AcceptsReturn = True
Me.txtTargetTime.BackColor = System.Drawing.SystemColors.Window
Me.txtTargetTime.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTargetTime.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTargetTime.Location = New System.Drawing.Point(162, 54)
Me.txtTargetTime.MaxLength = 0
Me.txtTargetTime.Name = "txtTargetTime"
Me.txtTargetTime.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTargetTime.Size = New System.Drawing.Size(89, 20)
Me.txtTargetTime.TabIndex = 60
Me.ToolTip1.SetToolTip(Me.txtTargetTime, "Enter the target time (s) for the required test duration.")
'
'txtTargetNumber
'
Me.txtTargetNumber.AcceptsReturn = True
Me.txtTargetNumber.BackColor = System.Drawing.SystemColors.Window
Me.txtTargetNumber.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTargetNumber.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTargetNumber.Location = New System.Drawing.Point(162, 86)
Me.txtTargetNumber.MaxLength = 0
Me.txtTargetNumber.Name = "txtTargetNumber"
Me.txtTargetNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTargetNumber.Size = New System.Drawing.Size(89, 20)
Me.txtTargetNumber.TabIndex = 59
Me.ToolTip1.SetToolTip(Me.txtTargetNumber, "Enter the target number of repetitions to be completed for the test.")
'
'optLongestON
'
Me.optLongestON.BackColor = System.Drawing.SystemColors.Control
Me.optLongestON.Cursor = System.Windows.Forms.Cursors.Default
Me.optLongestON.ForeColor = System.Drawing.SystemColors.ControlText
Me.optLongestON.Location = New System.Drawing.Point(182, 193)
Me.optLongestON.Name = "optLongestON"
Me.optLongestON.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optLongestON.Size = New System.Drawing.Size(145, 17)
Me.optLongestON.TabIndex = 34
Me.optLongestON.TabStop = True
Me.optLongestON.Text = "Start of Longest ON"
Me.ToolTip1.SetToolTip(Me.optLongestON, "Select this option to assign the ON time as the start of the longest switch close" & _
        ".")
Me.optLongestON.UseVisualStyleBackColor = False
'
'optSecondON
'
Me.optSecondON.BackColor = System.Drawing.SystemColors.Control
Me.optSecondON.Cursor = System.Windows.Forms.Cursors.Default
Me.optSecondON.ForeColor = System.Drawing.SystemColors.ControlText
Me.optSecondON.Location = New System.Drawing.Point(182, 170)
Me.optSecondON.Name = "optSecondON"
Me.optSecondON.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optSecondON.Size = New System.Drawing.Size(145, 17)
Me.optSecondON.TabIndex = 33
Me.optSecondON.TabStop = True
Me.optSecondON.Text = "Second ON"
Me.ToolTip1.SetToolTip(Me.optSecondON, "Select this option to assign the ON time as the time of the second ON signal.")
Me.optSecondON.UseVisualStyleBackColor = False
'
'optAverage
'
Me.optAverage.BackColor = System.Drawing.SystemColors.Control
Me.optAverage.Cursor = System.Windows.Forms.Cursors.Default
Me.optAverage.ForeColor = System.Drawing.SystemColors.ControlText
Me.optAverage.Location = New System.Drawing.Point(182, 124)
Me.optAverage.Name = "optAverage"
Me.optAverage.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optAverage.Size = New System.Drawing.Size(153, 17)
Me.optAverage.TabIndex = 32
Me.optAverage.TabStop = True
Me.optAverage.Text = "Average ON and OFF "
Me.ToolTip1.SetToolTip(Me.optAverage, "Select this option to assign average of the ON and OFF times as the representativ" & _
        "e timings.")
Me.optAverage.UseVisualStyleBackColor = False
'
'chkFalseProcessON
'
Me.chkFalseProcessON.BackColor = System.Drawing.SystemColors.Control
Me.chkFalseProcessON.Cursor = System.Windows.Forms.Cursors.Default
Me.chkFalseProcessON.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkFalseProcessON.Location = New System.Drawing.Point(126, 44)
Me.chkFalseProcessON.Name = "chkFalseProcessON"
Me.chkFalseProcessON.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkFalseProcessON.Size = New System.Drawing.Size(209, 17)
Me.chkFalseProcessON.TabIndex = 31
Me.chkFalseProcessON.Text = "Process Automatically"
Me.ToolTip1.SetToolTip(Me.chkFalseProcessON, "Check this box if you want to correct for false switch signals.")
Me.chkFalseProcessON.UseVisualStyleBackColor = False
'
'txtFalseSignalDelay
'
Me.txtFalseSignalDelay.AcceptsReturn = True
Me.txtFalseSignalDelay.BackColor = System.Drawing.SystemColors.Window
Me.txtFalseSignalDelay.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtFalseSignalDelay.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtFalseSignalDelay.Location = New System.Drawing.Point(246, 76)
Me.txtFalseSignalDelay.MaxLength = 0
Me.txtFalseSignalDelay.Name = "txtFalseSignalDelay"
Me.txtFalseSignalDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtFalseSignalDelay.Size = New System.Drawing.Size(89, 20)
Me.txtFalseSignalDelay.TabIndex = 30
Me.ToolTip1.SetToolTip(Me.txtFalseSignalDelay, "Enter minimum time in ms permitted between consecutive ON signals before False Sig" & _
        "nal Processing required. Usually 10-1000 ms.")
'
'optFirstON
'
Me.optFirstON.BackColor = System.Drawing.SystemColors.Control
Me.optFirstON.Cursor = System.Windows.Forms.Cursors.Default
Me.optFirstON.ForeColor = System.Drawing.SystemColors.ControlText
Me.optFirstON.Location = New System.Drawing.Point(182, 147)
Me.optFirstON.Name = "optFirstON"
Me.optFirstON.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optFirstON.Size = New System.Drawing.Size(145, 17)
Me.optFirstON.TabIndex = 29
Me.optFirstON.TabStop = True
Me.optFirstON.Text = "First ON"
Me.ToolTip1.SetToolTip(Me.optFirstON, "Select this option to assign the ON time as the time of the first ON signal.")
Me.optFirstON.UseVisualStyleBackColor = False
'
'optSkipFalse
'
Me.optSkipFalse.BackColor = System.Drawing.SystemColors.Control
Me.optSkipFalse.Cursor = System.Windows.Forms.Cursors.Default
Me.optSkipFalse.ForeColor = System.Drawing.SystemColors.ControlText
Me.optSkipFalse.Location = New System.Drawing.Point(182, 216)
Me.optSkipFalse.Name = "optSkipFalse"
Me.optSkipFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optSkipFalse.Size = New System.Drawing.Size(193, 20)
Me.optSkipFalse.TabIndex = 28
Me.optSkipFalse.TabStop = True
Me.optSkipFalse.Text = "Skip false switch change"
Me.ToolTip1.SetToolTip(Me.optSkipFalse, "Select this option to skip the OFF and ON signals in between i.e. skip false sign" & _
        "al.")
Me.optSkipFalse.UseVisualStyleBackColor = False
'
'txtIDDelay
'
Me.txtIDDelay.AcceptsReturn = True
Me.txtIDDelay.BackColor = System.Drawing.SystemColors.Window
Me.txtIDDelay.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtIDDelay.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtIDDelay.Location = New System.Drawing.Point(354, 52)
Me.txtIDDelay.MaxLength = 0
Me.txtIDDelay.Name = "txtIDDelay"
Me.txtIDDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtIDDelay.Size = New System.Drawing.Size(89, 20)
Me.txtIDDelay.TabIndex = 49
Me.ToolTip1.SetToolTip(Me.txtIDDelay, "Enter the delay in milliseconds between hitting the switch and presentation of th" & _
        "e direction arrow")
'
'TextBoxComportManualEntry
'
Me.TextBoxComportManualEntry.ForeColor = System.Drawing.Color.Black
Me.TextBoxComportManualEntry.Location = New System.Drawing.Point(330, 96)
Me.TextBoxComportManualEntry.Name = "TextBoxComportManualEntry"
Me.TextBoxComportManualEntry.Size = New System.Drawing.Size(108, 20)
Me.TextBoxComportManualEntry.TabIndex = 74
Me.TextBoxComportManualEntry.Text = "manual entry"
Me.ToolTip1.SetToolTip(Me.TextBoxComportManualEntry, "Manually enter the COM port name here or select from the list below")
'
'cmdOK
'
Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdOK.Location = New System.Drawing.Point(436, 324)
Me.cmdOK.Name = "cmdOK"
Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdOK.Size = New System.Drawing.Size(73, 25)
Me.cmdOK.TabIndex = 0
Me.cmdOK.Tag = "OK"
Me.cmdOK.Text = "OK"
Me.cmdOK.UseVisualStyleBackColor = False
'
'_picOptions_3
'
Me._picOptions_3.Location = New System.Drawing.Point(0, 0)
Me._picOptions_3.Name = "_picOptions_3"
Me._picOptions_3.Size = New System.Drawing.Size(200, 100)
Me._picOptions_3.TabIndex = 40
'
'fraSample4
'
Me.fraSample4.BackColor = System.Drawing.SystemColors.Control
Me.fraSample4.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraSample4.Location = New System.Drawing.Point(34, 34)
Me.fraSample4.Name = "fraSample4"
Me.fraSample4.Padding = New System.Windows.Forms.Padding(0)
Me.fraSample4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraSample4.Size = New System.Drawing.Size(136, 135)
Me.fraSample4.TabIndex = 6
Me.fraSample4.TabStop = False
Me.fraSample4.Tag = "Sample 4"
Me.fraSample4.Text = "Sample 4"
'
'_picOptions_2
'
Me._picOptions_2.Location = New System.Drawing.Point(0, 0)
Me._picOptions_2.Name = "_picOptions_2"
Me._picOptions_2.Size = New System.Drawing.Size(200, 100)
Me._picOptions_2.TabIndex = 41
'
'fraSample3
'
Me.fraSample3.BackColor = System.Drawing.SystemColors.Control
Me.fraSample3.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraSample3.Location = New System.Drawing.Point(28, 27)
Me.fraSample3.Name = "fraSample3"
Me.fraSample3.Padding = New System.Windows.Forms.Padding(0)
Me.fraSample3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraSample3.Size = New System.Drawing.Size(136, 135)
Me.fraSample3.TabIndex = 5
Me.fraSample3.TabStop = False
Me.fraSample3.Tag = "Sample 3"
Me.fraSample3.Text = "Sample 3"
'
'_picOptions_1
'
Me._picOptions_1.Location = New System.Drawing.Point(0, 0)
Me._picOptions_1.Name = "_picOptions_1"
Me._picOptions_1.Size = New System.Drawing.Size(200, 100)
Me._picOptions_1.TabIndex = 42
'
'fraSample2
'
Me.fraSample2.BackColor = System.Drawing.SystemColors.Control
Me.fraSample2.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraSample2.Location = New System.Drawing.Point(21, 21)
Me.fraSample2.Name = "fraSample2"
Me.fraSample2.Padding = New System.Windows.Forms.Padding(0)
Me.fraSample2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraSample2.Size = New System.Drawing.Size(136, 135)
Me.fraSample2.TabIndex = 3
Me.fraSample2.TabStop = False
Me.fraSample2.Tag = "Sample 2"
Me.fraSample2.Text = "Sample 2"
'
'TabControl1
'
Me.TabControl1.Controls.Add(Me.TabPageGeneral)
Me.TabControl1.Controls.Add(Me.TabPageFalseProcess)
Me.TabControl1.Controls.Add(Me.TabPageFirstStep)
Me.TabControl1.Controls.Add(Me.TabPageDirector)
Me.TabControl1.Controls.Add(Me.TabPageBoxTest)
Me.TabControl1.Location = New System.Drawing.Point(13, 12)
Me.TabControl1.Name = "TabControl1"
Me.TabControl1.SelectedIndex = 0
Me.TabControl1.Size = New System.Drawing.Size(500, 306)
Me.TabControl1.TabIndex = 39
'
'TabPageGeneral
'
Me.TabPageGeneral.BackColor = System.Drawing.SystemColors.Control
Me.TabPageGeneral.Controls.Add(Me.TextBoxComportManualEntry)
Me.TabPageGeneral.Controls.Add(Me.ListBoxBaudRate)
Me.TabPageGeneral.Controls.Add(Me.ListBoxCommPort)
Me.TabPageGeneral.Controls.Add(Me.OptionXBee)
Me.TabPageGeneral.Controls.Add(Me.OptionBlueTooth)
Me.TabPageGeneral.Controls.Add(Me.CheckShowSetup)
Me.TabPageGeneral.Controls.Add(Me.chkOutputExcel)
Me.TabPageGeneral.Controls.Add(Me.optUSBInput)
Me.TabPageGeneral.Controls.Add(Me.optSerial)
Me.TabPageGeneral.Controls.Add(Me.txtTargetTime)
Me.TabPageGeneral.Controls.Add(Me.txtTargetNumber)
Me.TabPageGeneral.Controls.Add(Me.chkGateSound)
Me.TabPageGeneral.Controls.Add(Me.chkSoundTestEnd)
Me.TabPageGeneral.Controls.Add(Me.Frame4)
Me.TabPageGeneral.Controls.Add(Me.Label10)
Me.TabPageGeneral.Controls.Add(Me.Label9)
Me.TabPageGeneral.Controls.Add(Me.Label2)
Me.TabPageGeneral.Controls.Add(Me.Label3)
Me.TabPageGeneral.Location = New System.Drawing.Point(4, 22)
Me.TabPageGeneral.Name = "TabPageGeneral"
Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(3)
Me.TabPageGeneral.Size = New System.Drawing.Size(492, 280)
Me.TabPageGeneral.TabIndex = 0
Me.TabPageGeneral.Text = "General"
'
'ListBoxBaudRate
'
Me.ListBoxBaudRate.FormattingEnabled = True
Me.ListBoxBaudRate.Items.AddRange(New Object() {"300", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
Me.ListBoxBaudRate.Location = New System.Drawing.Point(277, 180)
Me.ListBoxBaudRate.Name = "ListBoxBaudRate"
Me.ListBoxBaudRate.Size = New System.Drawing.Size(162, 43)
Me.ListBoxBaudRate.TabIndex = 73
'
'ListBoxCommPort
'
Me.ListBoxCommPort.FormattingEnabled = True
Me.ListBoxCommPort.Location = New System.Drawing.Point(277, 119)
Me.ListBoxCommPort.Name = "ListBoxCommPort"
Me.ListBoxCommPort.Size = New System.Drawing.Size(162, 43)
Me.ListBoxCommPort.TabIndex = 72
'
'chkGateSound
'
Me.chkGateSound.BackColor = System.Drawing.SystemColors.Control
Me.chkGateSound.Cursor = System.Windows.Forms.Cursors.Default
Me.chkGateSound.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkGateSound.Location = New System.Drawing.Point(277, 249)
Me.chkGateSound.Name = "chkGateSound"
Me.chkGateSound.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkGateSound.Size = New System.Drawing.Size(177, 25)
Me.chkGateSound.TabIndex = 58
Me.chkGateSound.Text = "sound on gate change"
Me.chkGateSound.UseVisualStyleBackColor = False
Me.chkGateSound.Visible = False
'
'chkSoundTestEnd
'
Me.chkSoundTestEnd.BackColor = System.Drawing.SystemColors.Control
Me.chkSoundTestEnd.Cursor = System.Windows.Forms.Cursors.Default
Me.chkSoundTestEnd.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkSoundTestEnd.Location = New System.Drawing.Point(277, 230)
Me.chkSoundTestEnd.Name = "chkSoundTestEnd"
Me.chkSoundTestEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkSoundTestEnd.Size = New System.Drawing.Size(177, 25)
Me.chkSoundTestEnd.TabIndex = 57
Me.chkSoundTestEnd.Text = "sound on end of test"
Me.chkSoundTestEnd.UseVisualStyleBackColor = False
Me.chkSoundTestEnd.Visible = False
'
'Frame4
'
Me.Frame4.BackColor = System.Drawing.SystemColors.Control
Me.Frame4.Controls.Add(Me.optMetres)
Me.Frame4.Controls.Add(Me.optInches)
Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame4.Location = New System.Drawing.Point(46, 126)
Me.Frame4.Name = "Frame4"
Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame4.Size = New System.Drawing.Size(225, 49)
Me.Frame4.TabIndex = 56
Me.Frame4.TabStop = False
Me.Frame4.Text = "jump height units"
'
'optMetres
'
Me.optMetres.BackColor = System.Drawing.SystemColors.Control
Me.optMetres.Cursor = System.Windows.Forms.Cursors.Default
Me.optMetres.ForeColor = System.Drawing.SystemColors.ControlText
Me.optMetres.Location = New System.Drawing.Point(16, 24)
Me.optMetres.Name = "optMetres"
Me.optMetres.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optMetres.Size = New System.Drawing.Size(65, 19)
Me.optMetres.TabIndex = 11
Me.optMetres.TabStop = True
Me.optMetres.Text = "metric"
Me.optMetres.UseVisualStyleBackColor = False
'
'optInches
'
Me.optInches.BackColor = System.Drawing.SystemColors.Control
Me.optInches.Cursor = System.Windows.Forms.Cursors.Default
Me.optInches.ForeColor = System.Drawing.SystemColors.ControlText
Me.optInches.Location = New System.Drawing.Point(136, 24)
Me.optInches.Name = "optInches"
Me.optInches.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optInches.Size = New System.Drawing.Size(77, 20)
Me.optInches.TabIndex = 10
Me.optInches.TabStop = True
Me.optInches.Text = "imperial"
Me.optInches.UseVisualStyleBackColor = False
'
'Label10
'
Me.Label10.BackColor = System.Drawing.SystemColors.Control
Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label10.Location = New System.Drawing.Point(266, 163)
Me.Label10.Name = "Label10"
Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label10.Size = New System.Drawing.Size(73, 17)
Me.Label10.TabIndex = 67
Me.Label10.Text = "baud rate"
Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label9
'
Me.Label9.BackColor = System.Drawing.SystemColors.Control
Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label9.Location = New System.Drawing.Point(266, 99)
Me.Label9.Name = "Label9"
Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label9.Size = New System.Drawing.Size(73, 17)
Me.Label9.TabIndex = 63
Me.Label9.Text = "serial port"
Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(50, 54)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(85, 17)
Me.Label2.TabIndex = 62
Me.Label2.Text = "Target Time (s)"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label3
'
Me.Label3.BackColor = System.Drawing.SystemColors.Control
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(46, 86)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(109, 17)
Me.Label3.TabIndex = 61
Me.Label3.Text = "Target Number"
Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'TabPageFalseProcess
'
Me.TabPageFalseProcess.BackColor = System.Drawing.SystemColors.Control
Me.TabPageFalseProcess.Controls.Add(Me.optLongestON)
Me.TabPageFalseProcess.Controls.Add(Me.optSecondON)
Me.TabPageFalseProcess.Controls.Add(Me.optAverage)
Me.TabPageFalseProcess.Controls.Add(Me.chkFalseProcessON)
Me.TabPageFalseProcess.Controls.Add(Me.txtFalseSignalDelay)
Me.TabPageFalseProcess.Controls.Add(Me.optFirstON)
Me.TabPageFalseProcess.Controls.Add(Me.optSkipFalse)
Me.TabPageFalseProcess.Controls.Add(Me.Label5)
Me.TabPageFalseProcess.Controls.Add(Me.Label6)
Me.TabPageFalseProcess.Location = New System.Drawing.Point(4, 22)
Me.TabPageFalseProcess.Name = "TabPageFalseProcess"
Me.TabPageFalseProcess.Padding = New System.Windows.Forms.Padding(3)
Me.TabPageFalseProcess.Size = New System.Drawing.Size(492, 280)
Me.TabPageFalseProcess.TabIndex = 1
Me.TabPageFalseProcess.Text = "False Signal Processing"
'
'Label5
'
Me.Label5.BackColor = System.Drawing.SystemColors.Control
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(126, 124)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(57, 25)
Me.Label5.TabIndex = 36
Me.Label5.Text = "Method"
'
'Label6
'
Me.Label6.BackColor = System.Drawing.SystemColors.Control
Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label6.Location = New System.Drawing.Point(118, 76)
Me.Label6.Name = "Label6"
Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label6.Size = New System.Drawing.Size(121, 17)
Me.Label6.TabIndex = 35
Me.Label6.Text = "Minimum Time (ms)"
Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'TabPageFirstStep
'
Me.TabPageFirstStep.BackColor = System.Drawing.SystemColors.Control
Me.TabPageFirstStep.Controls.Add(Me.chkRight)
Me.TabPageFirstStep.Controls.Add(Me.chkLeft)
Me.TabPageFirstStep.Controls.Add(Me.chkBackward)
Me.TabPageFirstStep.Controls.Add(Me.chkForeward)
Me.TabPageFirstStep.Location = New System.Drawing.Point(4, 22)
Me.TabPageFirstStep.Name = "TabPageFirstStep"
Me.TabPageFirstStep.Size = New System.Drawing.Size(492, 280)
Me.TabPageFirstStep.TabIndex = 2
Me.TabPageFirstStep.Text = "FirstStep Quickness"
'
'chkRight
'
Me.chkRight.BackColor = System.Drawing.SystemColors.Control
Me.chkRight.Cursor = System.Windows.Forms.Cursors.Default
Me.chkRight.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkRight.Location = New System.Drawing.Point(306, 132)
Me.chkRight.Name = "chkRight"
Me.chkRight.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkRight.Size = New System.Drawing.Size(49, 21)
Me.chkRight.TabIndex = 36
Me.chkRight.Text = "right"
Me.chkRight.UseVisualStyleBackColor = False
'
'chkLeft
'
Me.chkLeft.BackColor = System.Drawing.SystemColors.Control
Me.chkLeft.Cursor = System.Windows.Forms.Cursors.Default
Me.chkLeft.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkLeft.Location = New System.Drawing.Point(138, 132)
Me.chkLeft.Name = "chkLeft"
Me.chkLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkLeft.Size = New System.Drawing.Size(49, 21)
Me.chkLeft.TabIndex = 35
Me.chkLeft.Text = "left"
Me.chkLeft.UseVisualStyleBackColor = False
'
'chkBackward
'
Me.chkBackward.BackColor = System.Drawing.SystemColors.Control
Me.chkBackward.Cursor = System.Windows.Forms.Cursors.Default
Me.chkBackward.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkBackward.Location = New System.Drawing.Point(226, 188)
Me.chkBackward.Name = "chkBackward"
Me.chkBackward.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkBackward.Size = New System.Drawing.Size(89, 17)
Me.chkBackward.TabIndex = 34
Me.chkBackward.Text = "backward"
Me.chkBackward.UseVisualStyleBackColor = False
'
'chkForeward
'
Me.chkForeward.BackColor = System.Drawing.SystemColors.Control
Me.chkForeward.Cursor = System.Windows.Forms.Cursors.Default
Me.chkForeward.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkForeward.Location = New System.Drawing.Point(226, 76)
Me.chkForeward.Name = "chkForeward"
Me.chkForeward.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkForeward.Size = New System.Drawing.Size(81, 21)
Me.chkForeward.TabIndex = 33
Me.chkForeward.Text = "foreward"
Me.chkForeward.UseVisualStyleBackColor = False
'
'TabPageDirector
'
Me.TabPageDirector.BackColor = System.Drawing.SystemColors.Control
Me.TabPageDirector.Controls.Add(Me.txtIDDelay)
Me.TabPageDirector.Controls.Add(Me.chkIDfore)
Me.TabPageDirector.Controls.Add(Me.chkIDback)
Me.TabPageDirector.Controls.Add(Me.chkIDleft)
Me.TabPageDirector.Controls.Add(Me.chkIDright)
Me.TabPageDirector.Controls.Add(Me.Label8)
Me.TabPageDirector.Location = New System.Drawing.Point(4, 22)
Me.TabPageDirector.Name = "TabPageDirector"
Me.TabPageDirector.Size = New System.Drawing.Size(492, 280)
Me.TabPageDirector.TabIndex = 3
Me.TabPageDirector.Text = "Intelligent Director"
'
'chkIDfore
'
Me.chkIDfore.BackColor = System.Drawing.SystemColors.Control
Me.chkIDfore.Cursor = System.Windows.Forms.Cursors.Default
Me.chkIDfore.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkIDfore.Location = New System.Drawing.Point(138, 100)
Me.chkIDfore.Name = "chkIDfore"
Me.chkIDfore.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkIDfore.Size = New System.Drawing.Size(81, 16)
Me.chkIDfore.TabIndex = 48
Me.chkIDfore.Text = "foreward"
Me.chkIDfore.UseVisualStyleBackColor = False
'
'chkIDback
'
Me.chkIDback.BackColor = System.Drawing.SystemColors.Control
Me.chkIDback.Cursor = System.Windows.Forms.Cursors.Default
Me.chkIDback.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkIDback.Location = New System.Drawing.Point(138, 212)
Me.chkIDback.Name = "chkIDback"
Me.chkIDback.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkIDback.Size = New System.Drawing.Size(89, 17)
Me.chkIDback.TabIndex = 47
Me.chkIDback.Text = "backward"
Me.chkIDback.UseVisualStyleBackColor = False
'
'chkIDleft
'
Me.chkIDleft.BackColor = System.Drawing.SystemColors.Control
Me.chkIDleft.Cursor = System.Windows.Forms.Cursors.Default
Me.chkIDleft.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkIDleft.Location = New System.Drawing.Point(50, 156)
Me.chkIDleft.Name = "chkIDleft"
Me.chkIDleft.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkIDleft.Size = New System.Drawing.Size(49, 21)
Me.chkIDleft.TabIndex = 46
Me.chkIDleft.Text = "left"
Me.chkIDleft.UseVisualStyleBackColor = False
'
'chkIDright
'
Me.chkIDright.BackColor = System.Drawing.SystemColors.Control
Me.chkIDright.Cursor = System.Windows.Forms.Cursors.Default
Me.chkIDright.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkIDright.Location = New System.Drawing.Point(218, 156)
Me.chkIDright.Name = "chkIDright"
Me.chkIDright.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkIDright.Size = New System.Drawing.Size(49, 23)
Me.chkIDright.TabIndex = 45
Me.chkIDright.Text = "right"
Me.chkIDright.UseVisualStyleBackColor = False
'
'Label8
'
Me.Label8.BackColor = System.Drawing.SystemColors.Control
Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label8.Location = New System.Drawing.Point(154, 52)
Me.Label8.Name = "Label8"
Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label8.Size = New System.Drawing.Size(193, 17)
Me.Label8.TabIndex = 50
Me.Label8.Text = "Delay before direction (ms)"
Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'TabPageBoxTest
'
Me.TabPageBoxTest.BackColor = System.Drawing.SystemColors.Control
Me.TabPageBoxTest.Controls.Add(Me._Frame1_3)
Me.TabPageBoxTest.Location = New System.Drawing.Point(4, 22)
Me.TabPageBoxTest.Name = "TabPageBoxTest"
Me.TabPageBoxTest.Size = New System.Drawing.Size(492, 280)
Me.TabPageBoxTest.TabIndex = 4
Me.TabPageBoxTest.Text = "Box Test"
'
'_Frame1_3
'
Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
Me._Frame1_3.Controls.Add(Me.txtBoxTestDuration)
Me._Frame1_3.Controls.Add(Me.txtBoxHeight)
Me._Frame1_3.Controls.Add(Me.Label4)
Me._Frame1_3.Controls.Add(Me.Label7)
Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
Me._Frame1_3.Location = New System.Drawing.Point(35, 32)
Me._Frame1_3.Name = "_Frame1_3"
Me._Frame1_3.Padding = New System.Windows.Forms.Padding(0)
Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Frame1_3.Size = New System.Drawing.Size(417, 225)
Me._Frame1_3.TabIndex = 34
Me._Frame1_3.TabStop = False
'
'Label4
'
Me.Label4.BackColor = System.Drawing.SystemColors.Control
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(8, 120)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label4.Size = New System.Drawing.Size(121, 17)
Me.Label4.TabIndex = 37
Me.Label4.Text = "Test duration (secs)"
Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label7
'
Me.Label7.BackColor = System.Drawing.SystemColors.Control
Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.Location = New System.Drawing.Point(8, 64)
Me.Label7.Name = "Label7"
Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label7.Size = New System.Drawing.Size(121, 17)
Me.Label7.TabIndex = 35
Me.Label7.Text = "Box height (m)"
Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'frmOptions
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(520, 357)
Me.Controls.Add(Me.TabControl1)
Me.Controls.Add(Me.cmdOK)
Me.Controls.Add(Me._picOptions_3)
Me.Controls.Add(Me._picOptions_2)
Me.Controls.Add(Me._picOptions_1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(3, 19)
Me.MaximizeBox = False
Me.MaximumSize = New System.Drawing.Size(540, 400)
Me.MinimizeBox = False
Me.MinimumSize = New System.Drawing.Size(540, 400)
Me.Name = "frmOptions"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Tag = "Options"
Me.Text = "Options"
Me.TabControl1.ResumeLayout(False)
Me.TabPageGeneral.ResumeLayout(False)
Me.TabPageGeneral.PerformLayout()
Me.Frame4.ResumeLayout(False)
Me.TabPageFalseProcess.ResumeLayout(False)
Me.TabPageFalseProcess.PerformLayout()
Me.TabPageFirstStep.ResumeLayout(False)
Me.TabPageDirector.ResumeLayout(False)
Me.TabPageDirector.PerformLayout()
Me.TabPageBoxTest.ResumeLayout(False)
Me._Frame1_3.ResumeLayout(False)
Me._Frame1_3.PerformLayout()
Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TabPageFalseProcess As System.Windows.Forms.TabPage
    Friend WithEvents TabPageFirstStep As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDirector As System.Windows.Forms.TabPage
    Friend WithEvents TabPageBoxTest As System.Windows.Forms.TabPage
    Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
    Public WithEvents txtBoxTestDuration As System.Windows.Forms.TextBox
    Public WithEvents txtBoxHeight As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ListBoxCommPort As System.Windows.Forms.ListBox
    Public WithEvents OptionXBee As System.Windows.Forms.RadioButton
    Public WithEvents OptionBlueTooth As System.Windows.Forms.RadioButton
    Public WithEvents CheckShowSetup As System.Windows.Forms.CheckBox
    Public WithEvents chkOutputExcel As System.Windows.Forms.CheckBox
    Public WithEvents optUSBInput As System.Windows.Forms.RadioButton
    Public WithEvents optSerial As System.Windows.Forms.RadioButton
    Public WithEvents txtTargetTime As System.Windows.Forms.TextBox
    Public WithEvents txtTargetNumber As System.Windows.Forms.TextBox
    Public WithEvents chkGateSound As System.Windows.Forms.CheckBox
    Public WithEvents chkSoundTestEnd As System.Windows.Forms.CheckBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents optMetres As System.Windows.Forms.RadioButton
    Public WithEvents optInches As System.Windows.Forms.RadioButton
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents optLongestON As System.Windows.Forms.RadioButton
    Public WithEvents optSecondON As System.Windows.Forms.RadioButton
    Public WithEvents optAverage As System.Windows.Forms.RadioButton
    Public WithEvents chkFalseProcessON As System.Windows.Forms.CheckBox
    Public WithEvents txtFalseSignalDelay As System.Windows.Forms.TextBox
    Public WithEvents optFirstON As System.Windows.Forms.RadioButton
    Public WithEvents optSkipFalse As System.Windows.Forms.RadioButton
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents chkRight As System.Windows.Forms.CheckBox
    Public WithEvents chkLeft As System.Windows.Forms.CheckBox
    Public WithEvents chkBackward As System.Windows.Forms.CheckBox
    Public WithEvents chkForeward As System.Windows.Forms.CheckBox
    Public WithEvents txtIDDelay As System.Windows.Forms.TextBox
    Public WithEvents chkIDfore As System.Windows.Forms.CheckBox
    Public WithEvents chkIDback As System.Windows.Forms.CheckBox
    Public WithEvents chkIDleft As System.Windows.Forms.CheckBox
    Public WithEvents chkIDright As System.Windows.Forms.CheckBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ListBoxBaudRate As System.Windows.Forms.ListBox
    Friend WithEvents TextBoxComportManualEntry As System.Windows.Forms.TextBox
#End Region
End Class
