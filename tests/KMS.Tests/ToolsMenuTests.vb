Imports KMS

Public Class ToolsMenuTests
    <Fact>
    Public Sub SystemReportWritesEverySection()
        OnUi(Sub()
                 Forms.MainForm.mnuSystemReport.PerformClick()
                 ' The menu item writes the report to a file in DataFolder, and the test reads
                 ' that file back.
                 Dim report As String() = IO.File.ReadAllLines(IO.Path.Combine(DataFolder, "KMSSystemReport.txt"))
                 For Each section As String In {"INTERFACE HARDWARE AND SETTINGS", "GATE SETUP", "FILES AND FOLDERS", "GENERAL SETTINGS", "WINDOWS ENVIRONMENT"}
                     Assert.Contains(section, report)
                 Next
                 ' The second line of the report must end in a 12-hour clock time.
                 Assert.Matches(" \d\d:\d\d:\d\d [AP]M$", report(1))
                 ' One line a gate of the gate file, in its order.
                 Dim gateLines = report.SkipWhile(Function(line) line <> "GATE SETUP").Skip(1).TakeWhile(Function(line) line <> "FILES AND FOLDERS")
                 ' Each gate gives one line: a tab, "Gate Number ", a tab, the label, a tab, then
                 ' Str of the distance (with a leading space for a positive value), for indexes 0
                 ' to numgates − 1.
                 Assert.Equal(Enumerable.Range(0, numgates).Select(Function(i) vbTab & "Gate Number " & vbTab & gates(i).label & vbTab & Str(gates(i).distance)), gateLines)
                 Assert.StartsWith(vbTab & "Gate Number " & vbTab & "5 m", gateLines.First)
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheTitleAndVersion()
        OnUi(Sub()
                 Forms.MainForm.mnuHelpAbout.PerformClick()
                 Assert.Equal("Kinematic Measurement System", Forms.frmAbout.lblTitle.Text)
                 Assert.Equal("Version 4.4.0.0", Forms.frmAbout.lblVersion.Text)
                 Forms.frmAbout.cmdOK.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub TickingSprintFeedbackShowsTheFeedbackWindow()
        OnUi(Sub()
                 Forms.frmSprintTrainer.Show()
                 Forms.frmSprintTrainer.CheckSprintFeedback.CheckState = CheckState.Checked
                 ' Checking the box shows FormFeedback and unchecking it hides it again; both take
                 ' effect asynchronously, hence the waits.
                 Assert.True(WaitFor(Function() Forms.FormFeedback.Visible, 3))
                 Forms.frmSprintTrainer.CheckSprintFeedback.CheckState = CheckState.Unchecked
                 Assert.True(WaitFor(Function() Not Forms.FormFeedback.Visible, 3))
                 Forms.frmSprintTrainer.Close()
             End Sub)
    End Sub
End Class
