Imports KMS

Public Class ToolsMenuTests
    <Fact>
    Public Sub SystemReportWritesEverySection()
        OnUi(Sub()
                 Forms.MainForm.mnuSystemReport.PerformClick()
                 Dim report As String = IO.File.ReadAllText(IO.Path.Combine(DataFolder, "KMSSystemReport.txt"))
                 For Each section As String In {"INTERFACE HARDWARE AND SETTINGS", "GATE SETUP", "FILES AND FOLDERS", "GENERAL SETTINGS", "WINDOWS ENVIRONMENT"}
                     Assert.Contains(section, report)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub TickingSprintFeedbackShowsTheFeedbackWindow()
        OnUi(Sub()
                 Forms.frmSprintTrainer.Show()
                 Forms.frmSprintTrainer.CheckSprintFeedback.CheckState = CheckState.Checked
                 Assert.True(WaitFor(Function() Forms.FormFeedback.Visible, 3))
                 Forms.frmSprintTrainer.CheckSprintFeedback.CheckState = CheckState.Unchecked
                 Assert.True(WaitFor(Function() Not Forms.FormFeedback.Visible, 3))
                 Forms.frmSprintTrainer.Close()
             End Sub)
    End Sub
End Class
