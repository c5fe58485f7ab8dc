Imports KMS

Public Class DashboardTests
    <Fact>
    Public Sub ShowsTheInputSwitchCountsAndSubject()
        OnUi(Sub()
                 Forms.MainForm.DashboardToolStripMenuItem.PerformClick()
                 ' The counts are set after the dashboard opens, so the wait shows that it
                 ' refreshes on its own; the spacing in the expected text must match exactly.
                 countON = 3 : countOFF = 2 : ScreenSwitchStatus = True
                 Assert.True(WaitFor(Function() Forms.FormDashboard.LabelDashboard.Text.Contains("ON count: 3   OFF count: 2")))
                 Dim text As String = Forms.FormDashboard.LabelDashboard.Text
                 Assert.Contains("Input: On-screen switch", text)
                 Assert.Contains("Switch: CLOSED", text)
                 ScreenSwitchStatus = False
                 Forms.FormDashboard.Close()
                 ' Closing the dashboard must clear its menu item's check mark.
                 Assert.False(Forms.MainForm.DashboardToolStripMenuItem.Checked)
             End Sub)
    End Sub
End Class
