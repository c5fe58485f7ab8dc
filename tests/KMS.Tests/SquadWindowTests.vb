Imports KMS

Public Class SquadWindowTests
    <Fact>
    Public Sub NextAndPreviousChooseTheAthleteForTheStatusBar()
        OnUi(Sub()
                 LoadTestSquad()
                 Dim squad As FormSquad = Forms.FormSquad, subject As ToolStripStatusLabel = Forms.MainForm.ToolStripStatusLabelSubject
                 ' Each click moves one athlete on; the status bar text carries the athlete's name
                 ' and weight, 70 kg for Test Runner.
                 squad.CommandNextAthlete.PerformClick()
                 Assert.True(WaitFor(Function() subject.Text = "7 - Test Runner -  70", 3))
                 squad.CommandNextAthlete.PerformClick()
                 Assert.True(WaitFor(Function() subject.Text = "8 - Other Jumper -  0", 3))
                 ' CurrentAthlete counts from 1 in squad order.
                 Assert.Equal(2, CurrentAthlete)
                 squad.CommandPreviousAthlete.PerformClick()
                 Assert.True(WaitFor(Function() subject.Text = "7 - Test Runner -  70", 3))
                 Assert.Equal(1, CurrentAthlete)
             End Sub)
    End Sub

    <Fact>
    Public Sub ASearchThatMatchesNobodyLeavesNoAthleteChosen()
        OnUi(Sub()
                 LoadTestSquad()
                 Dim squad As FormSquad = Forms.FormSquad
                 squad.TextSearchSquad.Text = "runner"
                 ' Typing a search selects the first match straight away, with no button pressed.
                 Assert.Equal(0, squad.ListAthletes.SelectedIndex)
                 Assert.Equal(1, CurrentAthlete)
                 squad.TextSearchSquad.Text = "zzz"
                 Assert.Equal(-1, squad.ListAthletes.SelectedIndex)
                 ' With no match, both the list selection and CurrentAthlete are cleared, so the
                 ' previous athlete does not stay chosen.
                 Assert.Equal(0, CurrentAthlete)
             End Sub)
    End Sub
End Class
