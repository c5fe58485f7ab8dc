Imports System.Threading
Imports KMS

''' <summary>
''' Runs the program's forms for every test on one UI thread, with a program data folder of its own
''' (a copy of programdata/ with the first-time window off). Message boxes the program opens are
''' closed, and their captions kept in MessageCaptions.
''' </summary>
Public Module TestHost
    Private started As Boolean
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly startLock As New Object
    Public ReadOnly MessageCaptions As New List(Of String)
    Public DataFolder As String
    Private messageAction As Action

    Public Sub OnUi(ByVal action As Action)
        SyncLock startLock
            If Not started Then Start()
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.WaitOne()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Pumps the UI thread's messages until done is true or the seconds run out.
    ''' </summary>
    Public Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 15) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>
    ''' A press (SwitchOn) or release (SwitchOff) at ms, as the on-screen switch records them.
    ''' </summary>
    Public Sub SwitchOn(ByVal ms As Integer)
        ctON = ctON + 1
        tmON(ctON) = ms
        timeON(ctON) = ms
        countON = ctON
    End Sub

    Public Sub SwitchOff(ByVal ms As Integer)
        ctOFF = ctOFF + 1
        tmOFF(ctOFF) = ms
        timeOFF(ctOFF) = ms
        countOFF = ctOFF
    End Sub

    ''' <summary>
    ''' Runs action the first time the program's message box shows, before it is closed.
    ''' </summary>
    Public Sub WhileMessageShows(ByVal action As Action)
        messageAction = action
    End Sub

    Public Sub LoadTestSquad()
        AnswerFileDialog(Forms.FormSquad.CommonDialogOpenSquadFileOpen, IO.Path.Combine(IO.Path.GetDirectoryName(GetType(TestHost).Assembly.Location), "TestSquad.xlsx"))
        Forms.FormSquad.CommandSelectSquadFile.PerformClick()
    End Sub

    ''' <summary>
    ''' The test squad's first athlete, Test Runner of 70 kg, chosen in the squad window.
    ''' </summary>
    Public Sub ChooseTestRunner()
        LoadTestSquad()
        Forms.FormSquad.ListAthletes.SelectedIndex = 0
        CurrentAthlete = 1
    End Sub

    Friend Function Forms() As KMS.My.MyProject.MyForms
        Return KMS.My.MyProject.Forms
    End Function

    Private Sub Start()
        Dim root As String = IO.Path.Combine(IO.Path.GetTempPath(), "kms-tests-" & Guid.NewGuid.ToString("N"))
        DataFolder = IO.Path.Combine(root, "Documents", "Kinematic Measurement System")
        CopyFolder(IO.Path.Combine(RepoFolder(), "programdata", "Kinematic Measurement System"), DataFolder)
        Dim ini As String = IO.Path.Combine(DataFolder, "KMSConfig.ini")
        IO.File.WriteAllText(ini, IO.File.ReadAllText(ini).Replace("firsttime=true", "firsttime=false"))
        Environment.SetEnvironmentVariable("PUBLIC", root)
        Environment.CurrentDirectory = DataFolder

        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(Sub()
                                     Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
                                     AddHandler closer.Tick, AddressOf CloseMessageBoxes
                                     closer.Start()
                                     ' Tests run from a timer tick, as the program's own timers do.
                                     Dim runner As New System.Windows.Forms.Timer With {.Interval = 50}
                                     AddHandler runner.Tick, AddressOf RunQueuedTest
                                     runner.Start()
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.WaitOne()
        started = True
        ' The program's start-up runs first, as it does when the program starts, and takes its
        ' title and version from its own assembly (My.Application is the UI thread's).
        OnUi(Sub()
                 GetType(Microsoft.VisualBasic.ApplicationServices.ApplicationBase).GetField("m_AssemblyInfo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(
                     KMS.My.MyProject.Application, New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(GetType(KMS.MainForm).Assembly))
                 Forms.MainForm.Show()
                 WaitFor(Function() Forms.MainForm.Visible, 5)
             End Sub)
    End Sub

    Private Sub RunQueuedTest(ByVal sender As Object, ByVal e As EventArgs)
        Dim action As Action = Nothing
        If work.TryTake(action) Then action()
    End Sub

    ''' <summary>
    ''' Answers dialog when it next shows (with Nothing, the file dialog that shows next): enters
    ''' file and presses its Open button, or with Nothing presses Cancel (through the fields of
    ''' Mono's own file dialog).
    ''' </summary>
    Public Sub AnswerFileDialog(ByVal dialog As FileDialog, ByVal file As String)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    Dim shown As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "DialogForm")
                                    If shown Is Nothing Then Return
                                    answer.Stop()
                                    If dialog Is Nothing Then dialog = shown.GetType.GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(shown)
                                    Dim field = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
                                    If file Is Nothing Then
                                        DirectCast(field("cancelButton"), Button).PerformClick()
                                    Else
                                        DirectCast(field("fileNameComboBox"), ComboBox).Text = file
                                        DirectCast(field("openSaveButton"), Button).PerformClick()
                                    End If
                                End Sub
        answer.Start()
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If form.GetType.Name = "MessageBoxForm" Then
                Dim action As Action = messageAction
                messageAction = Nothing
                If action IsNot Nothing Then action()
                MessageCaptions.Add(form.Text)
                form.Close()
            End If
        Next
    End Sub

    Public Function RepoFolder() As String
        Dim folder As String = IO.Path.GetDirectoryName(GetType(TestHost).Assembly.Location)
        Do Until IO.Directory.Exists(IO.Path.Combine(folder, "programdata"))
            folder = IO.Path.GetDirectoryName(folder.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Return folder
    End Function

    Private Sub CopyFolder(ByVal source As String, ByVal target As String)
        IO.Directory.CreateDirectory(target)
        For Each file As String In IO.Directory.GetFiles(source)
            IO.File.Copy(file, IO.Path.Combine(target, IO.Path.GetFileName(file)))
        Next
        For Each folder As String In IO.Directory.GetDirectories(source)
            CopyFolder(folder, IO.Path.Combine(target, IO.Path.GetFileName(folder)))
        Next
    End Sub
End Module
