Imports KMS

Public Class JumpingTests
    ''' <summary>
    ''' Chooses the 70 kg test runner, sets the global JumpTest before the form is shown, then
    ''' presses Start, so switch events sent after this call are timed.
    ''' </summary>
    Private Shared Function Open(ByVal test As Short) As frmJumpAnalysis
        ChooseTestRunner()
        JumpTest = test
        Dim jumping As frmJumpAnalysis = Forms.frmJumpAnalysis
        jumping.Show()
        jumping.cmdStart.PerformClick()
        Return jumping
    End Function

    ''' <summary>
    ''' Texts of one list row in column order, the item's own text first; callers compare only a
    ''' prefix of it with Take.
    ''' </summary>
    Private Shared Function Row(ByVal jumping As frmJumpAnalysis, ByVal index As Integer) As String()
        Return jumping.ListViewJumpAnalysis.Items(index).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray
    End Function

    <Fact>
    Public Sub ASingleJumpGivesTheSamePowerAndWorkInEveryUnitSetting()
        ' Metres, inches, and the setting ReadConfig takes when the file has none.
        Dim heights As New Dictionary(Of Short, String) From {{METRIC, "0.307"}, {IMPERIAL, "12.069"}, {1, "12.069"}}
        OnUi(Sub()
                 For Each setting As Short In heights.Keys
                     UNITS = setting
                     ' Each unit setting gets a fresh form, which is closed before the next
                     ' setting is tried.
                     Dim jumping As frmJumpAnalysis = Open(1)
                     ' On the mat, take-off after 300 ms of contact, landing after 500 ms of flight.
                     SwitchOn(1000) : SwitchOff(1300) : SwitchOn(1800)
                     Assert.True(WaitFor(Function() jumping.ListViewJumpAnalysis.Items.Count = 1, 3))
                     ' Flight 1300→1800 is 500 ms and contact 1000→1300 is 300 ms, so 500/300
                     ' gives 1.667; 0.307 m matches 9.81 × 0.5² / 8 ≈ 0.3066 m, which is 12.069
                     ' in.
                     Assert.Equal({" 1", "500", "300", "1.667", heights(setting), "1403", "20.05"}, Row(jumping, 0).Take(7))
                     ' Matches 70 kg × 9.81 × 0.3066 m ≈ 210.52, so the total work is the same in
                     ' every unit setting.
                     Assert.Equal("210.52", jumping.txtTotalWork.Text)
                     jumping.Close()
                 Next
                 ' UNITS is shared by all tests, so it goes back to metric before the next form
                 ' opens.
                 UNITS = METRIC
                 ' With feedback off the jump ends the test as well.
                 Dim quiet As frmJumpAnalysis = Open(1)
                 quiet.OptionNoFeedback.Checked = True
                 SwitchOn(1000) : SwitchOff(1300) : SwitchOn(1800)
                 ' Only the end of timing is awaited here; no row is checked.
                 Assert.True(WaitFor(Function() Not currentlytiming, 3))
                 quiet.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub TargetNumberEndsAfterItsJumpsWithTheirFlightAndContact()
        OnUi(Sub()
                 UNITS = METRIC
                 ' Two jumps end the test; the global is set back to 6 at the end, the value other
                 ' tests expect.
                 targetnumber = 2
                 Dim jumping As frmJumpAnalysis = Open(3)
                 SwitchOn(1000) : SwitchOff(1200) : SwitchOn(1700)
                 Assert.True(WaitFor(Function() jumping.ListViewJumpAnalysis.Items.Count = 1, 3))
                 SwitchOff(1900) : SwitchOn(2350)
                 ' After the second landing the count has reached the target, so timing stops with
                 ' no further input.
                 Assert.True(WaitFor(Function() Not currentlytiming, 3))
                 ' Jump 1: contact 1000→1200, flight 1200→1700, 500/200 = 2.500. Jump 2: contact
                 ' 1700→1900, flight 450, 450/200 = 2.250, and 9.81 × 0.45² / 8 ≈ 0.248.
                 Assert.Equal({" 1", "500", "200", "2.500", "0.307"}, Row(jumping, 0).Take(5).ToArray)
                 Assert.Equal({" 2", "450", "200", "2.250", "0.248"}, Row(jumping, 1).Take(5).ToArray)
                 Assert.Equal("200", jumping.TextAvgContact.Text)
                 jumping.Close()
                 targetnumber = 6
             End Sub)
    End Sub

    <Fact>
    Public Sub TargetTimeKeepsTheAverageFlightForTheExcelRow()
        OnUi(Sub()
                 UNITS = METRIC
                 ' A one-second test; set back to 10 at the end, the value the other tests expect.
                 targettime = 1
                 Dim jumping As frmJumpAnalysis = Open(2)
                 ' Take-off, a 545 ms flight, and in the air again when the time is up.
                 SwitchOff(100) : SwitchOn(645)
                 Assert.True(WaitFor(Function() jumping.ListViewJumpAnalysis.Items.Count = 1, 3))
                 SwitchOff(900)
                 Assert.True(WaitFor(Function() Not currentlytiming, 3))
                 ' The take-off at 100 had no contact before it, so contact shows 00 and the ratio
                 ' 0.000; 9.81 × 0.545² / 8 ≈ 0.364 m.
                 Assert.Equal({" 1", "545", "00", "0.000", "0.364"}, Row(jumping, 0).Take(5).ToArray)
                 jumping.cmdCopy.PerformClick()
                 Assert.Equal("545", ExcelObjectOutput.Sheets(1).Range("I" & (excelrowoutput - 1)).Value)
                 jumping.Close()
                 targettime = 10
             End Sub)
    End Sub
End Class
