Imports KMS

Public Class StartupTests
    <Fact>
    Public Sub SettingsAndStatusLogComeFromTheProgramDataFolder()
        OnUi(Sub()
                 ' Finds the data folder that the test host copied and pointed PUBLIC at.
                 Assert.True(FindProgramFolder())
                 ' Backslashes are replaced before comparing, since ConfigFile may be built with
                 ' them.
                 Assert.Equal(IO.Path.Combine(DataFolder, "KMSConfig.ini"), ConfigFile.Replace("\", "/"))
                 ' Written straight to the file, so that only ReadConfig can supply the 9.
                 ReadWriteConfig.AddToINI("Targets", "targetnumber", "9", ConfigFile)
                 ReadConfig()
                 Assert.Equal(9S, targetnumber)
                 ' Reading the file leaves the other settings, such as comport, as the file has
                 ' them.
                 Assert.Equal("COM1", comport)
                 ' Only the global is put back; other tests expect 6.
                 targetnumber = 6

                 ReportStatus("status line from the test")
                 ' The status line is appended at the end of KMSStatus.txt.
                 Assert.EndsWith("status line from the test", IO.File.ReadAllText(IO.Path.Combine(DataFolder, "KMSStatus.txt")).TrimEnd())

                 ' A status file that cannot be opened: the file chosen in the dialog takes this
                 ' line and the later ones, and its folder becomes the data folder.
                 Dim chosen As String = IO.Path.Combine(IO.Path.GetTempPath(), "kms-status-" & Guid.NewGuid.ToString("N") & ".txt")
                 IO.File.WriteAllText(chosen, "")
                 Dim folder As String = ProgramDataDirectory
                 ' A path whose folder does not exist, so opening the status file fails.
                 KMSStatusFileName = IO.Path.Combine(DataFolder, "no-such-folder", "KMSStatus.txt")
                 AnswerFileDialog(Nothing, chosen)
                 ReportStatus("line to the chosen file")
                 ReportStatus("next line")
                 ' Both lines, and only those, go to the chosen file, in order.
                 Assert.Equal({"line to the chosen file", "next line"}, IO.File.ReadAllLines(chosen))
                 Assert.Equal(IO.Path.GetDirectoryName(chosen), ProgramDataDirectory)
                 ' The globals are restored for later tests.
                 ProgramDataDirectory = folder
                 KMSStatusFileName = "KMSStatus.txt"
             End Sub)
    End Sub

    <Fact>
    Public Sub SavedSettingsReadBackAndMissingOnesTakeTheirDefaults()
        Dim file As String = IO.Path.GetTempFileName()
        ' Two sections with a blank line between them.
        IO.File.WriteAllText(file, "[Interface]" & vbCrLf & "COMPORT=COM7" & vbCrLf & vbCrLf & "[Targets]" & vbCrLf & "targettime=12" & vbCrLf)
        ' A key is replaced in place, a new key joins the end of its section, a new section is added.
        Assert.True(ReadWriteConfig.AddToINI("interface", "comport", "/dev/ttyS1", file))
        Assert.True(ReadWriteConfig.AddToINI("Interface", "BaudRate", "9600", file))
        Assert.True(ReadWriteConfig.AddToINI("Miscellaneous", "exceloutput", "true", file))
        ' The blank line stays between the sections, and the new key sits before it.
        Assert.Equal({"[Interface]", "comport=/dev/ttyS1", "BaudRate=9600", "", "[Targets]", "targettime=12", "[Miscellaneous]", "exceloutput=true"},
                     IO.File.ReadAllLines(file))

        Assert.Equal("12", ReadWriteConfig.GetFromINI("Targets", "targettime", "10", file))
        ' A key found only in another section gives the default.
        Assert.Equal("10", ReadWriteConfig.GetFromINI("Interface", "targettime", "10", file))
        Assert.Equal("6", ReadWriteConfig.GetFromINI("Targets", "targetnumber", "6", file))
        IO.File.Delete(file)
        ' A file that no longer exists also gives the default.
        Assert.Equal("COM1", ReadWriteConfig.GetFromINI("Interface", "COMPORT", "COM1", file))
        Assert.True(ReadWriteConfig.TrueFalseFromText("TRUE"))
        ' Only a true word counts; "yes" reads as false.
        Assert.False(ReadWriteConfig.TrueFalseFromText("yes"))
    End Sub
End Class
