Imports KMS

Public Class ExcelTests
    <Fact>
    Public Sub SelectedSquadFileFillsTheAthleteList()
        OnUi(Sub()
                 Dim squad As FormSquad = Forms.FormSquad
                 LoadTestSquad()
                 ' Each entry is number, name and mass, with two spaces before the mass.
                 Assert.Equal({"7 - Test Runner -  70", "8 - Other Jumper -  0"}, squad.ListAthletes.Items.Cast(Of String).ToArray)
                 squad.ListAthletes.SelectedIndex = 1
                 ' List index 1 is the second athlete, which is Athlete(2): the athlete numbers
                 ' count from 1.
                 Assert.True(WaitFor(Function() CurrentAthlete = 2, 3))
                 Assert.Equal(1.6!, Athlete(2).BodyHeight)

                 ' A chosen file that is not a workbook leaves the list as it was.
                 Dim notABook As String = IO.Path.Combine(DataFolder, "NotASquad.xls")
                 IO.File.WriteAllText(notABook, "not a workbook")
                 AnswerFileDialog(squad.CommonDialogOpenSquadFileOpen, notABook)
                 squad.CommandSelectSquadFile.PerformClick()
                 ' The bad file must not clear or change the two entries already loaded.
                 Assert.Equal(2, squad.ListAthletes.Items.Count)

                 ' A squad file that is not there gives the program's own message.
                 SquadFileName = IO.Path.Combine(DataFolder, "NoSuchSquad.xls")
                 MessageCaptions.Clear()
                 ' With the file missing the call returns False and shows a message captioned
                 ' "Find squad file".
                 Assert.False(OpenExcelSquadFile())
                 Assert.True(WaitFor(Function() MessageCaptions.Contains("Find squad file")))
             End Sub)
    End Sub

    <Fact>
    Public Sub GatesComeFromTheGateSetupWorkbook()
        OnUi(Sub()
                 GateSetupFile = "GateSetup.xls"
                 Forms.frmMultiGate.ReadGateSetupFile()
                 ' Gates count from 0, so gates(4) is the fifth and last, at a distance of 40.
                 Assert.Equal(5, numgates)
                 Assert.Equal("5 m", gates(0).label)
                 Assert.Equal(40.0!, gates(4).distance)
             End Sub)
    End Sub
End Class
