<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSaveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBar2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBar3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFilePrintSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilePrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBar4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBar5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.DashboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSquad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLiveSystemStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewScreenSwitch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSwitchStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewProcessor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewStatusBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewBar2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTests = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestsRunning = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRunningMultipleGate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestsRunningSprintTrainer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRunningIntervals = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestsJumping = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJumpingSingle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJumpingTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJumpingNumber = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestAgility = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestFirstStep = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestIntelligentDirector = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSimpleVideoAgilityTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDoubleVideoAgilityTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTestPlannedUnplanned = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestsFastFeet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoxTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestsContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestsGait = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestBalance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsXPSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.BluetoothInterfaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowCascade = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowTileHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowTileVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowArrangeIcons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpGettingStarted = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpWebSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialogSquad = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStripKMSMain = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelSubject = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelConnection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerCheckComms = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.StatusStripKMSMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuTests, Me.mnuTools, Me.mnuWindow, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(940, 24)
        Me.MainMenu1.TabIndex = 3
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileClose, Me.mnuFileBar1, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileSaveAll, Me.mnuFileBar2, Me.mnuFileProperties, Me.mnuFileBar3, Me.mnuFilePrintSetup, Me.mnuFilePrintPreview, Me.mnuFilePrint, Me.mnuFileBar4, Me.mnuFileSend, Me.mnuFileBar5, Me.mnuFileExit})
        Me.mnuFile.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Name = "mnuFileNew"
        Me.mnuFileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFileNew.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileNew.Text = "&New"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileOpen.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileOpen.Text = "&Open"
        '
        'mnuFileClose
        '
        Me.mnuFileClose.Name = "mnuFileClose"
        Me.mnuFileClose.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileClose.Text = "&Close"
        '
        'mnuFileBar1
        '
        Me.mnuFileBar1.Name = "mnuFileBar1"
        Me.mnuFileBar1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileSaveAs.Text = "Save &As..."
        '
        'mnuFileSaveAll
        '
        Me.mnuFileSaveAll.Enabled = False
        Me.mnuFileSaveAll.Name = "mnuFileSaveAll"
        Me.mnuFileSaveAll.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileSaveAll.Text = "Save A&ll"
        Me.mnuFileSaveAll.Visible = False
        '
        'mnuFileBar2
        '
        Me.mnuFileBar2.Name = "mnuFileBar2"
        Me.mnuFileBar2.Size = New System.Drawing.Size(149, 6)
        Me.mnuFileBar2.Visible = False
        '
        'mnuFileProperties
        '
        Me.mnuFileProperties.Enabled = False
        Me.mnuFileProperties.Name = "mnuFileProperties"
        Me.mnuFileProperties.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileProperties.Text = "Propert&ies"
        Me.mnuFileProperties.Visible = False
        '
        'mnuFileBar3
        '
        Me.mnuFileBar3.Name = "mnuFileBar3"
        Me.mnuFileBar3.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFilePrintSetup
        '
        Me.mnuFilePrintSetup.Enabled = False
        Me.mnuFilePrintSetup.Name = "mnuFilePrintSetup"
        Me.mnuFilePrintSetup.Size = New System.Drawing.Size(152, 22)
        Me.mnuFilePrintSetup.Text = "Print Set&up..."
        Me.mnuFilePrintSetup.Visible = False
        '
        'mnuFilePrintPreview
        '
        Me.mnuFilePrintPreview.Enabled = False
        Me.mnuFilePrintPreview.Name = "mnuFilePrintPreview"
        Me.mnuFilePrintPreview.Size = New System.Drawing.Size(152, 22)
        Me.mnuFilePrintPreview.Text = "Print Pre&view"
        Me.mnuFilePrintPreview.Visible = False
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Enabled = False
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuFilePrint.Size = New System.Drawing.Size(152, 22)
        Me.mnuFilePrint.Text = "&Print..."
        Me.mnuFilePrint.Visible = False
        '
        'mnuFileBar4
        '
        Me.mnuFileBar4.Name = "mnuFileBar4"
        Me.mnuFileBar4.Size = New System.Drawing.Size(149, 6)
        Me.mnuFileBar4.Visible = False
        '
        'mnuFileSend
        '
        Me.mnuFileSend.Enabled = False
        Me.mnuFileSend.Name = "mnuFileSend"
        Me.mnuFileSend.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileSend.Text = "Sen&d..."
        Me.mnuFileSend.Visible = False
        '
        'mnuFileBar5
        '
        Me.mnuFileBar5.Name = "mnuFileBar5"
        Me.mnuFileBar5.Size = New System.Drawing.Size(149, 6)
        Me.mnuFileBar5.Visible = False
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditUndo, Me.mnuEditBar1, Me.mnuEditCut, Me.mnuEditCopy, Me.mnuEditPaste, Me.mnuEditSelectAll})
        Me.mnuEdit.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEditUndo
        '
        Me.mnuEditUndo.Enabled = False
        Me.mnuEditUndo.Name = "mnuEditUndo"
        Me.mnuEditUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuEditUndo.Size = New System.Drawing.Size(164, 22)
        Me.mnuEditUndo.Text = "&Undo"
        Me.mnuEditUndo.Visible = False
        '
        'mnuEditBar1
        '
        Me.mnuEditBar1.Name = "mnuEditBar1"
        Me.mnuEditBar1.Size = New System.Drawing.Size(161, 6)
        Me.mnuEditBar1.Visible = False
        '
        'mnuEditCut
        '
        Me.mnuEditCut.Name = "mnuEditCut"
        Me.mnuEditCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuEditCut.Size = New System.Drawing.Size(164, 22)
        Me.mnuEditCut.Text = "Cu&t"
        '
        'mnuEditCopy
        '
        Me.mnuEditCopy.Name = "mnuEditCopy"
        Me.mnuEditCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuEditCopy.Size = New System.Drawing.Size(164, 22)
        Me.mnuEditCopy.Text = "&Copy"
        '
        'mnuEditPaste
        '
        Me.mnuEditPaste.Name = "mnuEditPaste"
        Me.mnuEditPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuEditPaste.Size = New System.Drawing.Size(164, 22)
        Me.mnuEditPaste.Text = "&Paste"
        '
        'mnuEditSelectAll
        '
        Me.mnuEditSelectAll.Name = "mnuEditSelectAll"
        Me.mnuEditSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuEditSelectAll.Size = New System.Drawing.Size(164, 22)
        Me.mnuEditSelectAll.Text = "&Select All"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DashboardToolStripMenuItem, Me.mnuSquad, Me.mnuLiveSystemStatus, Me.mnuViewScreenSwitch, Me.mnuViewSwitchStatus, Me.mnuTimer, Me.mnuViewProcessor, Me.mnuViewStatusBar, Me.mnuViewBar2})
        Me.mnuView.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'DashboardToolStripMenuItem
        '
        Me.DashboardToolStripMenuItem.CheckOnClick = True
        Me.DashboardToolStripMenuItem.Name = "DashboardToolStripMenuItem"
        Me.DashboardToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.DashboardToolStripMenuItem.Text = "&Dashboard"
        '
        'mnuSquad
        '
        Me.mnuSquad.Checked = True
        Me.mnuSquad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuSquad.Name = "mnuSquad"
        Me.mnuSquad.Size = New System.Drawing.Size(189, 22)
        Me.mnuSquad.Text = "&Squad"
        '
        'mnuLiveSystemStatus
        '
        Me.mnuLiveSystemStatus.Checked = True
        Me.mnuLiveSystemStatus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuLiveSystemStatus.Name = "mnuLiveSystemStatus"
        Me.mnuLiveSystemStatus.Size = New System.Drawing.Size(189, 22)
        Me.mnuLiveSystemStatus.Text = "System Status Report"
        '
        'mnuViewScreenSwitch
        '
        Me.mnuViewScreenSwitch.Name = "mnuViewScreenSwitch"
        Me.mnuViewScreenSwitch.Size = New System.Drawing.Size(189, 22)
        Me.mnuViewScreenSwitch.Text = "On-Screen S&witch"
        '
        'mnuViewSwitchStatus
        '
        Me.mnuViewSwitchStatus.Name = "mnuViewSwitchStatus"
        Me.mnuViewSwitchStatus.Size = New System.Drawing.Size(189, 22)
        Me.mnuViewSwitchStatus.Text = "Switch Status"
        '
        'mnuTimer
        '
        Me.mnuTimer.Name = "mnuTimer"
        Me.mnuTimer.Size = New System.Drawing.Size(189, 22)
        Me.mnuTimer.Text = "Ti&mer"
        '
        'mnuViewProcessor
        '
        Me.mnuViewProcessor.Name = "mnuViewProcessor"
        Me.mnuViewProcessor.Size = New System.Drawing.Size(189, 22)
        Me.mnuViewProcessor.Text = "False Signal Processor"
        '
        'mnuViewStatusBar
        '
        Me.mnuViewStatusBar.Checked = True
        Me.mnuViewStatusBar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewStatusBar.Name = "mnuViewStatusBar"
        Me.mnuViewStatusBar.Size = New System.Drawing.Size(189, 22)
        Me.mnuViewStatusBar.Text = "Status &Bar"
        '
        'mnuViewBar2
        '
        Me.mnuViewBar2.Name = "mnuViewBar2"
        Me.mnuViewBar2.Size = New System.Drawing.Size(186, 6)
        '
        'mnuTests
        '
        Me.mnuTests.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTestsRunning, Me.mnuTestsJumping, Me.mnuTestAgility, Me.mnuTestsFastFeet, Me.mnuBoxTest, Me.mnuTestsContact, Me.mnuTestsGait, Me.mnuTestBalance})
        Me.mnuTests.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuTests.Name = "mnuTests"
        Me.mnuTests.Size = New System.Drawing.Size(45, 20)
        Me.mnuTests.Text = "&Tests"
        '
        'mnuTestsRunning
        '
        Me.mnuTestsRunning.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRunningMultipleGate, Me.mnuTestsRunningSprintTrainer, Me.mnuRunningIntervals})
        Me.mnuTestsRunning.Name = "mnuTestsRunning"
        Me.mnuTestsRunning.Size = New System.Drawing.Size(183, 22)
        Me.mnuTestsRunning.Text = "&Running"
        '
        'mnuRunningMultipleGate
        '
        Me.mnuRunningMultipleGate.Name = "mnuRunningMultipleGate"
        Me.mnuRunningMultipleGate.Size = New System.Drawing.Size(145, 22)
        Me.mnuRunningMultipleGate.Text = "&Multiple Gate"
        '
        'mnuTestsRunningSprintTrainer
        '
        Me.mnuTestsRunningSprintTrainer.Name = "mnuTestsRunningSprintTrainer"
        Me.mnuTestsRunningSprintTrainer.Size = New System.Drawing.Size(145, 22)
        Me.mnuTestsRunningSprintTrainer.Text = "&Sprint Trainer"
        '
        'mnuRunningIntervals
        '
        Me.mnuRunningIntervals.Enabled = False
        Me.mnuRunningIntervals.Name = "mnuRunningIntervals"
        Me.mnuRunningIntervals.Size = New System.Drawing.Size(145, 22)
        Me.mnuRunningIntervals.Text = "&Intervals"
        Me.mnuRunningIntervals.Visible = False
        '
        'mnuTestsJumping
        '
        Me.mnuTestsJumping.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuJumpingSingle, Me.mnuJumpingTime, Me.mnuJumpingNumber})
        Me.mnuTestsJumping.Name = "mnuTestsJumping"
        Me.mnuTestsJumping.Size = New System.Drawing.Size(183, 22)
        Me.mnuTestsJumping.Text = "&Jumping"
        '
        'mnuJumpingSingle
        '
        Me.mnuJumpingSingle.Name = "mnuJumpingSingle"
        Me.mnuJumpingSingle.Size = New System.Drawing.Size(154, 22)
        Me.mnuJumpingSingle.Text = "&Single"
        '
        'mnuJumpingTime
        '
        Me.mnuJumpingTime.Name = "mnuJumpingTime"
        Me.mnuJumpingTime.Size = New System.Drawing.Size(154, 22)
        Me.mnuJumpingTime.Text = "Target &Time"
        '
        'mnuJumpingNumber
        '
        Me.mnuJumpingNumber.Name = "mnuJumpingNumber"
        Me.mnuJumpingNumber.Size = New System.Drawing.Size(154, 22)
        Me.mnuJumpingNumber.Text = "Target &Number"
        '
        'mnuTestAgility
        '
        Me.mnuTestAgility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTestFirstStep, Me.mnuTestIntelligentDirector, Me.mnuSimpleVideoAgilityTest, Me.mnuDoubleVideoAgilityTest, Me.menuTestPlannedUnplanned})
        Me.mnuTestAgility.Name = "mnuTestAgility"
        Me.mnuTestAgility.Size = New System.Drawing.Size(183, 22)
        Me.mnuTestAgility.Text = "&Agility Tests"
        '
        'mnuTestFirstStep
        '
        Me.mnuTestFirstStep.Name = "mnuTestFirstStep"
        Me.mnuTestFirstStep.Size = New System.Drawing.Size(229, 22)
        Me.mnuTestFirstStep.Text = "F&irst Step Quickness"
        '
        'mnuTestIntelligentDirector
        '
        Me.mnuTestIntelligentDirector.Name = "mnuTestIntelligentDirector"
        Me.mnuTestIntelligentDirector.Size = New System.Drawing.Size(229, 22)
        Me.mnuTestIntelligentDirector.Text = "Intelligent &Director"
        '
        'mnuSimpleVideoAgilityTest
        '
        Me.mnuSimpleVideoAgilityTest.Name = "mnuSimpleVideoAgilityTest"
        Me.mnuSimpleVideoAgilityTest.Size = New System.Drawing.Size(229, 22)
        Me.mnuSimpleVideoAgilityTest.Text = "&Simple Video Agility Test"
        '
        'mnuDoubleVideoAgilityTest
        '
        Me.mnuDoubleVideoAgilityTest.Name = "mnuDoubleVideoAgilityTest"
        Me.mnuDoubleVideoAgilityTest.Size = New System.Drawing.Size(229, 22)
        Me.mnuDoubleVideoAgilityTest.Text = "&Double Video Agility Test"
        '
        'menuTestPlannedUnplanned
        '
        Me.menuTestPlannedUnplanned.Name = "menuTestPlannedUnplanned"
        Me.menuTestPlannedUnplanned.Size = New System.Drawing.Size(229, 22)
        Me.menuTestPlannedUnplanned.Text = "&Planned and Unplanned COD"
        '
        'mnuTestsFastFeet
        '
        Me.mnuTestsFastFeet.Name = "mnuTestsFastFeet"
        Me.mnuTestsFastFeet.Size = New System.Drawing.Size(183, 22)
        Me.mnuTestsFastFeet.Text = "&Fast Feet"
        '
        'mnuBoxTest
        '
        Me.mnuBoxTest.Name = "mnuBoxTest"
        Me.mnuBoxTest.Size = New System.Drawing.Size(183, 22)
        Me.mnuBoxTest.Text = "&Box Test"
        '
        'mnuTestsContact
        '
        Me.mnuTestsContact.Name = "mnuTestsContact"
        Me.mnuTestsContact.Size = New System.Drawing.Size(183, 22)
        Me.mnuTestsContact.Text = "&Contact Time"
        '
        'mnuTestsGait
        '
        Me.mnuTestsGait.Name = "mnuTestsGait"
        Me.mnuTestsGait.Size = New System.Drawing.Size(183, 22)
        Me.mnuTestsGait.Text = "&Gait Analysis"
        '
        'mnuTestBalance
        '
        Me.mnuTestBalance.Name = "mnuTestBalance"
        Me.mnuTestBalance.Size = New System.Drawing.Size(183, 22)
        Me.mnuTestBalance.Text = "Ba&lance and Stability"
        '
        'mnuTools
        '
        Me.mnuTools.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewOptions, Me.mnuToolsXPSetup, Me.BluetoothInterfaceToolStripMenuItem, Me.mnuSystemReport})
        Me.mnuTools.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(47, 20)
        Me.mnuTools.Text = "Too&ls"
        '
        'mnuViewOptions
        '
        Me.mnuViewOptions.Name = "mnuViewOptions"
        Me.mnuViewOptions.Size = New System.Drawing.Size(175, 22)
        Me.mnuViewOptions.Text = "&Options"
        '
        'mnuToolsXPSetup
        '
        Me.mnuToolsXPSetup.Enabled = False
        Me.mnuToolsXPSetup.Name = "mnuToolsXPSetup"
        Me.mnuToolsXPSetup.Size = New System.Drawing.Size(175, 22)
        Me.mnuToolsXPSetup.Text = "&XP Interface"
        '
        'mnuSystemReport
        '
        Me.mnuSystemReport.Name = "mnuSystemReport"
        Me.mnuSystemReport.Size = New System.Drawing.Size(175, 22)
        Me.mnuSystemReport.Text = "System &Report"
        '
        'BluetoothInterfaceToolStripMenuItem
        '
        Me.BluetoothInterfaceToolStripMenuItem.Enabled = False
        Me.BluetoothInterfaceToolStripMenuItem.Name = "BluetoothInterfaceToolStripMenuItem"
        Me.BluetoothInterfaceToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.BluetoothInterfaceToolStripMenuItem.Text = "&Bluetooth Interface"
        Me.BluetoothInterfaceToolStripMenuItem.Visible = False
        '
        'mnuWindow
        '
        Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWindowCascade, Me.mnuWindowTileHorizontal, Me.mnuWindowTileVertical, Me.mnuWindowArrangeIcons})
        Me.mnuWindow.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuWindow.Name = "mnuWindow"
        Me.mnuWindow.Size = New System.Drawing.Size(63, 20)
        Me.mnuWindow.Text = "&Window"
        '
        'mnuWindowCascade
        '
        Me.mnuWindowCascade.Name = "mnuWindowCascade"
        Me.mnuWindowCascade.Size = New System.Drawing.Size(152, 22)
        Me.mnuWindowCascade.Text = "&Cascade"
        '
        'mnuWindowTileHorizontal
        '
        Me.mnuWindowTileHorizontal.Name = "mnuWindowTileHorizontal"
        Me.mnuWindowTileHorizontal.Size = New System.Drawing.Size(152, 22)
        Me.mnuWindowTileHorizontal.Text = "Tile &Horizontal"
        '
        'mnuWindowTileVertical
        '
        Me.mnuWindowTileVertical.Name = "mnuWindowTileVertical"
        Me.mnuWindowTileVertical.Size = New System.Drawing.Size(152, 22)
        Me.mnuWindowTileVertical.Text = "Tile &Vertical"
        '
        'mnuWindowArrangeIcons
        '
        Me.mnuWindowArrangeIcons.Name = "mnuWindowArrangeIcons"
        Me.mnuWindowArrangeIcons.Size = New System.Drawing.Size(152, 22)
        Me.mnuWindowArrangeIcons.Text = "&Arrange Icons"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpGettingStarted, Me.mnuHelpWebSupport, Me.mnuHelpBar1, Me.mnuHelpAbout})
        Me.mnuHelp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpGettingStarted
        '
        Me.mnuHelpGettingStarted.Name = "mnuHelpGettingStarted"
        Me.mnuHelpGettingStarted.Size = New System.Drawing.Size(153, 22)
        Me.mnuHelpGettingStarted.Text = "&Getting Started"
        '
        'mnuHelpWebSupport
        '
        Me.mnuHelpWebSupport.Name = "mnuHelpWebSupport"
        Me.mnuHelpWebSupport.Size = New System.Drawing.Size(153, 22)
        Me.mnuHelpWebSupport.Text = "&Web Support"
        '
        'mnuHelpBar1
        '
        Me.mnuHelpBar1.Name = "mnuHelpBar1"
        Me.mnuHelpBar1.Size = New System.Drawing.Size(150, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(153, 22)
        Me.mnuHelpAbout.Text = "&About KMS..."
        '
        'OpenFileDialogSquad
        '
        Me.OpenFileDialogSquad.FileName = "OpenFileDialogSquad"
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'StatusStripKMSMain
        '
        Me.StatusStripKMSMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelSubject, Me.ToolStripStatusLabelConnection})
        Me.StatusStripKMSMain.Location = New System.Drawing.Point(0, 566)
        Me.StatusStripKMSMain.Name = "StatusStripKMSMain"
        Me.StatusStripKMSMain.Size = New System.Drawing.Size(940, 22)
        Me.StatusStripKMSMain.TabIndex = 5
        Me.StatusStripKMSMain.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelSubject
        '
        Me.ToolStripStatusLabelSubject.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabelSubject.Name = "ToolStripStatusLabelSubject"
        Me.ToolStripStatusLabelSubject.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabelSubject.Text = "Subject"
        Me.ToolStripStatusLabelSubject.ToolTipText = "Current selected subject"
        '
        'ToolStripStatusLabelConnection
        '
        Me.ToolStripStatusLabelConnection.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabelConnection.ForeColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabelConnection.Name = "ToolStripStatusLabelConnection"
        Me.ToolStripStatusLabelConnection.Size = New System.Drawing.Size(88, 17)
        Me.ToolStripStatusLabelConnection.Text = "No Connection"
        Me.ToolStripStatusLabelConnection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabelConnection.ToolTipText = "Current active connection"
        '
        'TimerCheckComms
        '
        Me.TimerCheckComms.Interval = 2000
        '
        'MainForm
        '
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(940, 588)
        Me.Controls.Add(Me.StatusStripKMSMain)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(15, 57)
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kinematic Measurement System"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusStripKMSMain.ResumeLayout(False)
        Me.StatusStripKMSMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileBar1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSaveAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileBar2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileProperties As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileBar3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFilePrintSetup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilePrintPreview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileBar4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileSend As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileBar5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditUndo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditBar1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEditCut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditPaste As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditSelectAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSquad As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLiveSystemStatus As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewScreenSwitch As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewSwitchStatus As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTimer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewProcessor As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewStatusBar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewBar2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRunningMultipleGate As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestsRunningSprintTrainer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRunningIntervals As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestsRunning As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuJumpingSingle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuJumpingTime As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuJumpingNumber As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestsJumping As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestFirstStep As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestIntelligentDirector As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSimpleVideoAgilityTest As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDoubleVideoAgilityTest As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents menuTestPlannedUnplanned As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestAgility As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestsFastFeet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBoxTest As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestsContact As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestsGait As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTestBalance As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTests As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsXPSetup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSystemReport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindowCascade As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindowTileHorizontal As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindowTileVertical As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindowArrangeIcons As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpGettingStarted As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpWebSupport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpBar1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OpenFileDialogSquad As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuViewOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BluetoothInterfaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStripKMSMain As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelSubject As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelConnection As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerCheckComms As System.Windows.Forms.Timer
    Friend WithEvents DashboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
